namespace AxtorbeLix {
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    
    
    /// <summary>
    /// Windows Forms host for the pCAT web connector ActiveX control, with the members the POS
    /// uses. Where AxHost cannot create the control (Mono), the first member call creates it by
    /// its ProgId instead.
    /// </summary>
    [DesignTimeVisible(true), AxHost.ClsidAttribute("{de53c199-d613-4d4a-b0ac-693349e3fb90}")]
    public class AxpCATWebConnectorActiveX : AxHost {
        
        private torbeLix._DpCATWebConnectorActiveX ocx;
        
        private AxpCATWebConnectorActiveXEventMulticaster eventMulticaster;
        
        private AxHost.ConnectionPointCookie cookie;
        
        public AxpCATWebConnectorActiveX() : 
                base("de53c199-d613-4d4a-b0ac-693349e3fb90") {
        }
        
        public event EventHandler OnConnected;
        
        public event EventHandler OnDisConnected;
        
        public event _DpCATWebConnectorActiveXEvents_OnSuccessEventHandler OnSuccess;
        
        public event _DpCATWebConnectorActiveXEvents_OnErrorEventHandler OnError;
        
        public event _DpCATWebConnectorActiveXEvents_OnMessageEventHandler OnMessage;
        
        public event EventHandler ReadyStateChange;
        
        [DispIdAttribute(1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string EndPointAddress {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("EndPointAddress", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EndPointAddress;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("EndPointAddress", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EndPointAddress = value;
            }
        }

        [DispIdAttribute(2), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CertficationCD {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("CertficationCD", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CertficationCD;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("CertficationCD", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CertficationCD = value;
            }
        }

        [DispIdAttribute(3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string OrderID {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("OrderID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.OrderID;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("OrderID", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.OrderID = value;
            }
        }

        [DispIdAttribute(4), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Amount {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Amount", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Amount;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Amount", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Amount = value;
            }
        }

        [DispIdAttribute(5), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Job {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Job", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Job;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Job", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Job = value;
            }
        }

        [DispIdAttribute(6), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Method {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Method", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Method;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Method", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Method = value;
            }
        }

        [DispIdAttribute(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int PTimes {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("PTimes", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PTimes;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("PTimes", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PTimes = value;
            }
        }

        [DispIdAttribute(8), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string PreReceiptNum {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("PreReceiptNum", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PreReceiptNum;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("PreReceiptNum", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PreReceiptNum = value;
            }
        }

        [DispIdAttribute(9), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Receipt {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Receipt", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Receipt;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Receipt", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Receipt = value;
            }
        }

        [DispIdAttribute(10), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UsePayID {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("UsePayID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UsePayID;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("UsePayID", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UsePayID = value;
            }
        }

        [DispIdAttribute(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Opt1 {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Opt1", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Opt1;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Opt1", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Opt1 = value;
            }
        }

        [DispIdAttribute(12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Opt2 {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Opt2", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Opt2;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Opt2", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Opt2 = value;
            }
        }

        [DispIdAttribute(13), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Opt3 {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Opt3", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Opt3;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Opt3", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Opt3 = value;
            }
        }

        [DispIdAttribute(14), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Opt4 {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Opt4", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Opt4;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Opt4", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Opt4 = value;
            }
        }

        [DispIdAttribute(15), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Opt5 {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Opt5", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Opt5;
            }
            set {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("Opt5", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Opt5 = value;
            }
        }

        [DispIdAttribute(16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_OrderID {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_OrderID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_OrderID;
            }
        }

        [DispIdAttribute(17), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_ReceiptNum {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_ReceiptNum", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_ReceiptNum;
            }
        }

        [DispIdAttribute(18), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_RefApproved {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_RefApproved", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_RefApproved;
            }
        }

        [DispIdAttribute(19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_RefForwarded {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_RefForwarded", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_RefForwarded;
            }
        }

        [DispIdAttribute(20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_Card {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_Card", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_Card;
            }
        }

        [DispIdAttribute(21), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_Expire {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_Expire", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_Expire;
            }
        }

        [DispIdAttribute(22), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_CardBrand {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_CardBrand", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_CardBrand;
            }
        }

        [DispIdAttribute(23), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_RegistDate {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_RegistDate", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_RegistDate;
            }
        }

        [DispIdAttribute(24), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_AID {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_AID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_AID;
            }
        }

        [DispIdAttribute(25), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_AC_MemberID {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_AC_MemberID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_AC_MemberID;
            }
        }

        [DispIdAttribute(26), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_PayID {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_PayID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_PayID;
            }
        }

        [DispIdAttribute(27), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_TermCode {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_TermCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_TermCode;
            }
        }

        [DispIdAttribute(28), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_Merchant {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_Merchant", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_Merchant;
            }
        }

        [DispIdAttribute(29), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_MerchantTel {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_MerchantTel", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_MerchantTel;
            }
        }

        [DispIdAttribute(30), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_ApplicationLabel {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_ApplicationLabel", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_ApplicationLabel;
            }
        }

        [DispIdAttribute(31), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_RefForwardedName {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_RefForwardedName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_RefForwardedName;
            }
        }

        [DispIdAttribute(32), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string X_Signature {
            get {
                if ((this.ocx == null) && !this.CreateByProgId()) {
                    throw new AxHost.InvalidActiveXStateException("X_Signature", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X_Signature;
            }
        }

        public virtual void Init() {
            if ((this.ocx == null) && !this.CreateByProgId()) {
                throw new AxHost.InvalidActiveXStateException("Init", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Init();
        }

        public virtual void Connect() {
            if ((this.ocx == null) && !this.CreateByProgId()) {
                throw new AxHost.InvalidActiveXStateException("Connect", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Connect();
        }

        public virtual void Authorize() {
            if ((this.ocx == null) && !this.CreateByProgId()) {
                throw new AxHost.InvalidActiveXStateException("Authorize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Authorize();
        }

        public virtual void Exit() {
            if ((this.ocx == null) && !this.CreateByProgId()) {
                throw new AxHost.InvalidActiveXStateException("Exit", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Exit();
        }
        
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxpCATWebConnectorActiveXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(torbeLix._DpCATWebConnectorActiveXEvents));
            }
            catch (System.Exception ) {
            }
        }
        
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((torbeLix._DpCATWebConnectorActiveX)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Off Windows AxHost cannot create an ActiveX control, and trying hangs the form that
        /// shows this one, so no window is made there; the control comes from CreateByProgId.
        /// </summary>
        protected override void CreateHandle() {
            if ((Environment.OSVersion.Platform == PlatformID.Win32NT)) {
                base.CreateHandle();
            }
        }
        
        /// <summary>
        /// Creates the control by its ProgId when AxHost has not attached one, and hooks the
        /// multicaster to its events. Errors of CreateObject reach the caller.
        /// </summary>
        private bool CreateByProgId() {
            this.ocx = Microsoft.VisualBasic.Interaction.CreateObject("torbeLix.pCATWebConnectorActiveX") as torbeLix._DpCATWebConnectorActiveX;
            torbeLix._DpCATWebConnectorActiveXEvents_Event source = this.ocx as torbeLix._DpCATWebConnectorActiveXEvents_Event;
            if ((source != null)) {
                this.eventMulticaster = new AxpCATWebConnectorActiveXEventMulticaster(this);
                source.OnConnected += this.eventMulticaster.OnConnected;
                source.OnDisConnected += this.eventMulticaster.OnDisConnected;
                source.OnSuccess += this.eventMulticaster.OnSuccess;
                source.OnError += this.eventMulticaster.OnError;
                source.OnMessage += this.eventMulticaster.OnMessage;
                source.ReadyStateChange += this.eventMulticaster.ReadyStateChange;
            }
            return (this.ocx != null);
        }
        
        internal void RaiseOnOnConnected(object sender, EventArgs e) {
            if ((this.OnConnected != null)) {
                this.OnConnected(sender, e);
            }
        }
        
        internal void RaiseOnOnDisConnected(object sender, EventArgs e) {
            if ((this.OnDisConnected != null)) {
                this.OnDisConnected(sender, e);
            }
        }
        
        internal void RaiseOnOnSuccess(object sender, _DpCATWebConnectorActiveXEvents_OnSuccessEvent e) {
            if ((this.OnSuccess != null)) {
                this.OnSuccess(sender, e);
            }
        }
        
        internal void RaiseOnOnError(object sender, _DpCATWebConnectorActiveXEvents_OnErrorEvent e) {
            if ((this.OnError != null)) {
                this.OnError(sender, e);
            }
        }
        
        internal void RaiseOnOnMessage(object sender, _DpCATWebConnectorActiveXEvents_OnMessageEvent e) {
            if ((this.OnMessage != null)) {
                this.OnMessage(sender, e);
            }
        }
        
        internal void RaiseOnReadyStateChange(object sender, EventArgs e) {
            if ((this.ReadyStateChange != null)) {
                this.ReadyStateChange(sender, e);
            }
        }
    }
}
