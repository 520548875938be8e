/*
 * Hosts an ActiveX control, named by its class ID, as a Windows Forms AxHost so the rest of the
 * program can call the control's interface through ordinary virtual methods. The one piece of
 * shared state is ocx. It is set by AttachInterfaces after AxHost creates the control, or, when
 * NoCom is set, by AttachStandIn from the constructor. Every other public method first checks ocx
 * and throws InvalidActiveXStateException when it is null, then makes exactly one call or property
 * access on it and passes any result back unchanged. No call works until one of the two attach
 * paths has run, and nothing here validates arguments, retries, or translates result codes.
 */
namespace AxOposCAT_SO
{
    
    
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{7dd012f2-e69e-4eb7-b64f-833b27bf87b5}")]
    public partial class AxOPOSCAT : System.Windows.Forms.AxHost
    {
        
        /// <summary>
        /// This is null until AttachInterfaces (AttachStandIn without COM) succeeds. Every member checks it first, so a call
        /// made before the control exists, or after a failed attach, raises
        /// InvalidActiveXStateException naming that member.
        /// </summary>
        private OposCAT_SO.IOPOSCAT_IXROLIX ocx;
        
        /// <summary>
        /// The string handed to the AxHost base constructor is the same GUID as the ClsidAttribute
        /// on the class, and AxHost uses it to create the control; keep the two equal so both name
        /// the same control.
        /// </summary>
        public AxOPOSCAT() : 
                base("7dd012f2-e69e-4eb7-b64f-833b27bf87b5")
        {
            // When NoCom is true, AttachStandIn runs here during construction, so ocx can be set
            // before AxHost has created any ActiveX control; otherwise ocx stays null until AxHost
            // calls AttachInterfaces.
            if (NoCom) AttachStandIn();
        }
        
        /// <summary>
        /// The status value goes to the control with no range check, so 0, negative or any other
        /// int reaches it as given; the guard above is the only logic in this and every forwarding
        /// method below.
        /// </summary>
        public virtual void SODataDummy(int status)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SODataDummy", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SODataDummy(status);
        }


        /// <summary>
        /// pData and pString are ref, so whatever the control writes into them is what the caller
        /// sees after return; if the guard throws, both keep the values the caller set.
        /// </summary>
        public virtual void SODirectIO(int eventNumber, ref int pData, ref string pString)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SODirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SODirectIO(eventNumber, ref pData, ref pString);
        }


        /// <summary>
        /// The first three codes are plain inputs; pErrorResponse is the only value this method can
        /// hand back, because the control may overwrite it through the ref.
        /// </summary>
        public virtual void SOError(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOError", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOError(resultCode, resultCodeExtended, errorLocus, ref pErrorResponse);
        }


        public virtual void SOOutputComplete(int outputID)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOOutputComplete", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOOutputComplete(outputID);
        }


        public virtual void SOStatusUpdate(int data)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOStatusUpdate", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOStatusUpdate(data);
        }


        /// <summary>
        /// With no control attached the guard throws instead of returning a default such as 0, so a
        /// caller never sees a made-up process ID.
        /// </summary>
        public virtual int SOProcessID()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOProcessID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SOProcessID();
        }


        /// <summary>
        /// The int results of this and the following device methods come straight from the control;
        /// the wrapper neither inspects them nor throws on a failing code, so callers must check
        /// the returned value themselves.
        /// </summary>
        public virtual int CheckHealth(int level)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CheckHealth(level);
        }


        /// <summary>
        /// The timeout is forwarded untouched; the wrapper itself does not wait, poll or measure
        /// time, so any blocking happens inside the control.
        /// </summary>
        public virtual int ClaimDevice(int timeout)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClaimDevice", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClaimDevice(timeout);
        }


        public virtual int ClearOutput()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearOutput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClearOutput();
        }


        /// <summary>
        /// Works like SODirectIO, with ref pData and pString carrying the control's changes back,
        /// but this one also returns the control's int result.
        /// </summary>
        public virtual int DirectIO(int command, ref int pData, ref string pString)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DirectIO(command, ref pData, ref pString);
        }


        public virtual int ReleaseDevice()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReleaseDevice", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReleaseDevice();
        }


        public virtual int AccessDailyLog(int sequenceNumber, int type, int timeout)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AccessDailyLog", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AccessDailyLog(sequenceNumber, type, timeout);
        }


        /// <summary>
        /// The decimal amount and taxOthers reach the control exactly as passed, with no rounding
        /// or sign check; for example 10.005m arrives as 10.005 and a negative amount is not
        /// rejected. The same holds for every Authorize and CreditSales method below.
        /// </summary>
        public virtual int AuthorizeCompletion(int sequenceNumber, decimal amount, decimal taxOthers, int timeout)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AuthorizeCompletion", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeCompletion(sequenceNumber, amount, taxOthers, timeout);
        }


        public virtual int AuthorizePreSales(int sequenceNumber, decimal amount, decimal taxOthers, int timeout)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AuthorizePreSales", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizePreSales(sequenceNumber, amount, taxOthers, timeout);
        }


        public virtual int AuthorizeRefund(int sequenceNumber, decimal amount, decimal taxOthers, int timeout)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AuthorizeRefund", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeRefund(sequenceNumber, amount, taxOthers, timeout);
        }


        public virtual int AuthorizeSales(int sequenceNumber, decimal amount, decimal taxOthers, int timeout)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AuthorizeSales", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeSales(sequenceNumber, amount, taxOthers, timeout);
        }


        public virtual int AuthorizeVoid(int sequenceNumber, decimal amount, decimal taxOthers, int timeout)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AuthorizeVoid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeVoid(sequenceNumber, amount, taxOthers, timeout);
        }


        public virtual int AuthorizeVoidPreSales(int sequenceNumber, decimal amount, decimal taxOthers, int timeout)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AuthorizeVoidPreSales", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeVoidPreSales(sequenceNumber, amount, taxOthers, timeout);
        }


        /// <summary>
        /// Unlike the Authorize methods, this call carries only the sequence number and timeout,
        /// with no amounts.
        /// </summary>
        public virtual int CheckCard(int sequenceNumber, int timeout)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckCard", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CheckCard(sequenceNumber, timeout);
        }


        public virtual int CreditSales(int sequenceNumber, decimal amount, decimal taxOthers, int timeout)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreditSales", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CreditSales(sequenceNumber, amount, taxOthers, timeout);
        }


        public virtual int StartService()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StartService", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StartService();
        }


        public virtual int PrintRetry(int sequenceNumber)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRetry", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PrintRetry(sequenceNumber);
        }


        /// <summary>
        /// The statistics buffer string is forwarded as is; an empty or null string is not checked
        /// here and goes to the control unchanged.
        /// </summary>
        public virtual int ResetStatistics(string statisticsBuffer)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResetStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ResetStatistics(statisticsBuffer);
        }


        /// <summary>
        /// pStatisticsBuffer is ref, so after a call the caller's variable holds whatever string
        /// the control wrote into it, not the value passed in.
        /// </summary>
        public virtual int RetrieveStatistics(ref string pStatisticsBuffer)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RetrieveStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RetrieveStatistics(ref pStatisticsBuffer);
        }


        public virtual int UpdateStatistics(string statisticsBuffer)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UpdateStatistics(statisticsBuffer);
        }


        /// <summary>
        /// pResult is out: on the normal path the control's call assigns it, and when the guard
        /// throws, the exception means the caller never reads it.
        /// </summary>
        public virtual int CompareFirmwareVersion(string firmwareFileName, out int pResult)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CompareFirmwareVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CompareFirmwareVersion(firmwareFileName, out pResult);
        }


        /// <summary>
        /// The file name is not opened, checked or resolved here; only the string is passed on.
        /// </summary>
        public virtual int UpdateFirmware(string firmwareFileName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateFirmware", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UpdateFirmware(firmwareFileName);
        }


        /// <summary>
        /// Unlike the Authorize methods, this takes a single decimal amount with no taxOthers
        /// argument; the amount is forwarded unchanged.
        /// </summary>
        public virtual int CashDeposit(int sequenceNumber, decimal amount, int timeout)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CashDeposit", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CashDeposit(sequenceNumber, amount, timeout);
        }


        /// <summary>
        /// LockTerminal and UnlockTerminal are independent forwards; the wrapper keeps no lock
        /// state, so calling either twice reaches the control twice.
        /// </summary>
        public virtual int LockTerminal()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LockTerminal", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.LockTerminal();
        }


        public virtual int UnlockTerminal()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnlockTerminal", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UnlockTerminal();
        }


        /// <summary>
        /// pDispatch is typed as object and passed without inspection, so null or any other object
        /// reaches the control as given.
        /// </summary>
        public virtual int OpenService(string deviceClass, string deviceName, object pDispatch)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenService", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenService(deviceClass, deviceName, pDispatch);
        }


        /// <summary>
        /// Closing does not clear ocx, so after this returns the other methods still pass the guard
        /// and keep forwarding to the same control.
        /// </summary>
        public virtual int CloseService()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CloseService", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CloseService();
        }


        /// <summary>
        /// CoFreezeEvents is a property on the interface but is exposed here as a get_/set_ method
        /// pair, so callers use method syntax, and the guard names the method, not the property.
        /// </summary>
        public virtual bool get_CoFreezeEvents()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_CoFreezeEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CoFreezeEvents;
        }


        /// <summary>
        /// The new value is written straight to the control's property; the wrapper keeps no copy,
        /// so the getter always reads back from the control.
        /// </summary>
        public virtual void set_CoFreezeEvents(bool pFreezeEvents)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_CoFreezeEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CoFreezeEvents = pFreezeEvents;
        }


        /// <summary>
        /// propIndex is forwarded as is; no table of indexes exists in this class, so an unknown
        /// index is left for the control to handle.
        /// </summary>
        public virtual int GetPropertyNumber(int propIndex)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPropertyNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPropertyNumber(propIndex);
        }
        
        /// <summary>
        /// AxHost calls this once the ActiveX control has been created, and with COM it is the only place in
        /// this class that sets ocx. Exceptions are swallowed, so a failed GetOcx, or a control
        /// that does not implement IOPOSCAT_IXROLIX, leaves ocx null instead of stopping the form from
        /// loading.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // GetOcx returning null casts to null without throwing, leaving ocx null; an
                // object that does not implement the interface throws InvalidCastException before
                // the assignment, so ocx keeps whatever value it already held.
                this.ocx = ((OposCAT_SO.IOPOSCAT_IXROLIX)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
    }
}
