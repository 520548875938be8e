// Stand-in for AxOposCashChanger_CCO, the outside Windows Forms wrapper (AxImp output) of the OPOS
// CashChanger common control, which 012_IxneVik (frmC1-C4, frmD1/D3 and mod57CashCommon), 008_LAUREL
// and 011_ONRegicc host. Written in the style of the project's own AxOposCAT_FenradorCO wrapper, with
// only the members those programs use. There is no COM here: the constructor takes the control from
// the class standing in for the control's CLSID, found by Microsoft.VisualBasic's CreateObject through
// [ProgId("{3b1c4a5e-2d8f-4c61-9a7e-5f0b6d2c8e14}")] (stubs/CashChanger), and advises the event
// multicaster on its connection point.
namespace AxOposCashChanger_CCO {
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;

    [DesignTimeVisible(true), AxHost.ClsidAttribute("{3b1c4a5e-2d8f-4c61-9a7e-5f0b6d2c8e14}")]
    public class AxOPOSCashChanger : AxHost {

        private IOPOSCashChanger ocx;

        private AxOPOSCashChangerEventMulticaster eventMulticaster;

        public AxOPOSCashChanger() :
                base("3b1c4a5e-2d8f-4c61-9a7e-5f0b6d2c8e14") {
            try {
                this.ocx = ((IOPOSCashChanger)(Microsoft.VisualBasic.Interaction.CreateObject("{3b1c4a5e-2d8f-4c61-9a7e-5f0b6d2c8e14}")));
                this.eventMulticaster = new AxOPOSCashChangerEventMulticaster(this);
                Guid iid = typeof(_IOPOSCashChangerEvents).GUID;
                ((IConnectionPointContainer)this.ocx).FindConnectionPoint(ref iid, out IConnectionPoint point);
                point.Advise(this.eventMulticaster, out int connection);
            }
            catch (System.Exception ) {
            }
        }

        public event _IOPOSCashChangerEvents_DataEventEventHandler DataEvent;
        public event _IOPOSCashChangerEvents_DirectIOEventEventHandler DirectIOEvent;
        public event _IOPOSCashChangerEvents_StatusUpdateEventEventHandler StatusUpdateEvent;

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
        public virtual bool Claimed {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Claimed", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Claimed;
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
        public virtual int AsyncResultCode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AsyncResultCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AsyncResultCode;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AsyncResultCodeExtended {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AsyncResultCodeExtended", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AsyncResultCodeExtended;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int PowerState {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PowerState", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PowerState;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int DepositAmount {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DepositAmount", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DepositAmount;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DepositCounts {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DepositCounts", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DepositCounts;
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
        public virtual int CurrentExit {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CurrentExit", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CurrentExit;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CurrentExit", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CurrentExit = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DataEventEnabled {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DataEventEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DataEventEnabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DataEventEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DataEventEnabled = value;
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

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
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

        public virtual int ClearInput() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ClearInput", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClearInput();
        }

        public virtual int DirectIO(int command, ref int pData, ref string pString) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("DirectIO", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DirectIO(command, ref pData, ref pString);
        }

        public virtual int ReadCashCounts(ref string pCashCounts, ref bool pDiscrepancy) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ReadCashCounts", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReadCashCounts(ref pCashCounts, ref pDiscrepancy);
        }

        public virtual int BeginDeposit() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("BeginDeposit", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.BeginDeposit();
        }

        public virtual int PauseDeposit(int control) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("PauseDeposit", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PauseDeposit(control);
        }

        public virtual int FixDeposit() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("FixDeposit", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FixDeposit();
        }

        public virtual int EndDeposit(int success) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("EndDeposit", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.EndDeposit(success);
        }

        public virtual int DispenseChange(int amount) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("DispenseChange", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DispenseChange(amount);
        }

        public virtual int DispenseCash(string cashCounts) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("DispenseCash", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DispenseCash(cashCounts);
        }

        internal void RaiseOnDataEvent(object sender, _IOPOSCashChangerEvents_DataEventEvent e) {
            this.DataEvent?.Invoke(sender, e);
        }

        internal void RaiseOnDirectIOEvent(object sender, _IOPOSCashChangerEvents_DirectIOEventEvent e) {
            this.DirectIOEvent?.Invoke(sender, e);
        }

        internal void RaiseOnStatusUpdateEvent(object sender, _IOPOSCashChangerEvents_StatusUpdateEventEvent e) {
            this.StatusUpdateEvent?.Invoke(sender, e);
        }
    }
}
