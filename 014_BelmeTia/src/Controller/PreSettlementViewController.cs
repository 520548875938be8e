/*
 * Runs the pre-settlement stage of a payment. It copies the controller's amount, slip, option and
 * recurring fields into one shared TransactionStateArgs and starts a PreSettlementConnect flow.
 * Each flow then hands control to the next one through DidReceiveResult. While the flows run, a
 * location watcher writes latitude and longitude into that same TransactionStateArgs. When the
 * device-update flow succeeds, the manager and transaction state go to
 * SwipeOrInsertViewController; when it fails, a PreSettlementSendLog flow may run before control
 * returns to the terminal. ValueState is a single reused args object, and its FlowType records
 * which of the two flows this controller last started.
 */
using System;
using System.IO;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState;
using System.Device.Location;
using EMVCore.TorvovanTerminal.FlowState.PreSettlement;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.LastTransaction;
using BelmeTia.View;
using EMVCore.Utility;
using System.Windows;


namespace BelmeTia.Controller
{
    /// <summary>
    /// Callers must set the public properties before the controller executes, because
    /// CreateArgsValue copies them into TransactionState when the first flow is built.
    /// </summary>
    public class PreSettlementViewController : AbstractViewController
    {
        #region Variable
        /// <summary>
        /// The five option strings start empty rather than null and pass unchanged into
        /// TransactionState.Opt1 to Opt5.
        /// </summary>
        private string opt1 = string.Empty;
        private string opt2 = string.Empty;
        private string opt3 = string.Empty;
        private string opt4 = string.Empty;
        private string opt5 = string.Empty;
        private bool usePayID;
        private ulong amount;
        private string shopSlipNo;
        private string OrderId_GUID;
        private PreSettlementTypes preSettlementType;
        private EMVCore.TorvovanTerminal.TorvovanManager.EAManager maTorvovanManager;
        private EMVCore.TorvovanTerminal.FlowState.Common.TransactionStateArgs transactionState;
        private BelmeTia.Common.RecurringData RecurringDataState;
        /// <summary>
        /// The watcher created here is released and replaced by ExecuteController before it is ever
        /// started.
        /// </summary>
        private GeoCoordinateWatcher watcher = new GeoCoordinateWatcher();
        private string receiptNum;
        private bool isModeReturn = false;
        private FlowLoopAction action;
        /// <summary>
        /// Holds the running flow. DidReceiveResult clears it before choosing what runs next, so it
        /// is null inside the finish and error handlers.
        /// </summary>
        private FlowState _CurrentFlowState;
        /// <summary>
        /// Created lazily by CreateArgsValue and reused for both the UpdateDevice and SendLog
        /// flows; the finish and error handlers branch on its FlowType.
        /// </summary>
        private PreSettlementStateArgs valueState;
        #endregion
        #region method
        public PreSettlementViewController() : base()
        {
            // Every constructor chains to this one, so RecurringDataState is never null
            // afterwards.
            this.RecurringDataState = new BelmeTia.Common.RecurringData();
        }
        public PreSettlementViewController(BelmeTia.Common.RecurringData recurringData) : this()
        {
            // Each field is copied into the controller's own RecurringData instead of keeping a
            // reference to the caller's object.
            this.RecurringDataState.BillingCount = recurringData.BillingCount;
            this.RecurringDataState.BillingCountUnit = recurringData.BillingCountUnit;
            this.RecurringDataState.BillingInterval = recurringData.BillingInterval;
            this.RecurringDataState.BillingUnit = recurringData.BillingUnit;
            this.RecurringDataState.FirstBillingDate = recurringData.FirstBillingDate;
            this.RecurringDataState.InitialCost = recurringData.InitialCost;
            this.RecurringDataState.MemberName = recurringData.MemberName;
            this.RecurringDataState.MemberNameKana = recurringData.MemberNameKana;
            this.RecurringDataState.MemberTel = recurringData.MemberTel;
            this.RecurringDataState.MemberMail = recurringData.MemberMail;
            this.RecurringDataState.RecurringAmount = recurringData.RecurringAmount;
            this.RecurringDataState.RecurringID = recurringData.RecurringID;
            this.RecurringDataState.RecurringStopDate = recurringData.RecurringStopDate;
            this.RecurringDataState.Remarks = recurringData.Remarks;
            this.RecurringDataState.UseReceipt = recurringData.UseReceipt;
            this.RecurringDataState.IsRecurring = recurringData.IsRecurring;
        }

        /// <summary>
        /// Builds a RecurringData from the transaction args, then copies it field by field through
        /// the constructor above.
        /// </summary>
        public PreSettlementViewController(TransactionStateArgs transactionArgs) : this(new Common.RecurringData(transactionArgs))
        {
        }

        private FlowLoopAction Action
        {
            get { return this.action; }
            set { this.action = value; }
        }

        private PreSettlementStateArgs ValueState
        {
            get { return this.valueState; }
            set { this.valueState = value; }
        }

        public ulong Amount
        {
            get { return this.amount; }
            set { amount = value; }
        }

        public string ShopSlipNo
        {
            get { return this.shopSlipNo; }
            set { this.shopSlipNo = value; }
        }

        public string OrderIdGUID
        {
            get { return this.OrderId_GUID; }
            set { this.OrderId_GUID = value; }
        }

        public bool UsePayID
        {
            get { return this.usePayID; }
            set { this.usePayID = value; }
        }

        public string Opt1
        {
            get { return this.opt1; }
            set { this.opt1 = value; }
        }

        public string Opt2
        {
            get { return this.opt2; }
            set { this.opt2 = value; }
        }

        public string Opt3
        {
            get { return this.opt3; }
            set { this.opt3 = value; }
        }

        public string Opt4
        {
            get { return this.opt4; }
            set { this.opt4 = value; }
        }

        public string Opt5
        {
            get { return this.opt5; }
            set { this.opt5 = value; }
        }

        public PreSettlementTypes PreSettlementType
        {
            get { return preSettlementType; }
            set { preSettlementType = value; }
        }

        public EAManager TorvovanManager
        {
            get { return maTorvovanManager; }
            set { this.maTorvovanManager = value; }
        }
        public TransactionStateArgs TransactionState
        {
            get { return this.transactionState; }
            set { this.transactionState = value; }
        }
        public BelmeTia.Common.RecurringData RecurringInfo
        {
            get
            {
                return RecurringDataState;
            }
        }
        public string ReceiptNum
        {
            get { return receiptNum; }
            set { receiptNum = value; }
        }

        public bool IsModeReturn
        {
            get { return isModeReturn; }
            set { isModeReturn = value; }
        }

        protected override void ExecuteController()
        {
            // A caller may supply a manager; otherwise a new one is created here, and every flow
            // this controller starts shares it.
            if (TorvovanManager == null)
            {
                TorvovanManager = new EAManager();
            }

            // Removes any leftover temporary download directory and its contents before the
            // device-update flow begins. The same directory is removed again when that flow
            // finishes successfully.
            DirectoryInfo di = new DirectoryInfo(Directory.GetCurrentDirectory() + @"\" + MPIConstant.DOWNLOAD_FILE_TEMP_PATH);
            if (di.Exists)
            {
                di.Delete(true);
            }

            FlowState preSettlementConnect = new PreSettlementConnect();
            // CreateArgsValue runs before the location code, so TransactionState is guaranteed to
            // exist when the coordinates are written below.
            _CurrentFlowState = preSettlementConnect.InitWithDelegate(DidReceiveResult, TorvovanManager, null, CreateArgsValue(PreSettlementStateArgs.PreSettlementFlowTypes.UpdateDevice));

            // Clears the cancel status held on the FlowState type before this run starts.
            FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;
            // Drops the watcher from the field initializer or from an earlier run, then creates a
            // new one with default accuracy.
            ReleaseWatcher();
            watcher = new GeoCoordinateWatcher(GeoPositionAccuracy.Default);
            watcher.PositionChanged += watcher_PositionChanged;
            // TryStart waits at most one second for the location service. The position read right
            // after it can still be unknown; in that case only the PositionChanged handler fills
            // in the coordinates.
            watcher.TryStart(true, TimeSpan.FromMilliseconds(1000));
            GeoCoordinate coord = watcher.Position.Location;
            if (!coord.IsUnknown)
            {
                try
                {
                    // Converts double to float by formatting and reparsing the text, and NaN
                    // becomes 0. A parse exception is swallowed, so any coordinate not yet written
                    // keeps its previous value.
                    TransactionState.Latitude = double.IsNaN(coord.Latitude) ? 0 : float.Parse(coord.Latitude.ToString());
                    TransactionState.Longitude = double.IsNaN(coord.Longitude) ? 0 : float.Parse(coord.Longitude.ToString());
                }
                catch
                { }
            }
            // The flow reports back through DidReceiveResult, which was passed to it as its
            // delegate.
            _CurrentFlowState.Execute();
        }

        private void watcher_PositionChanged(object sender, GeoPositionChangedEventArgs<GeoCoordinate> e)
        {
            try
            {
                // Can fire at any time after TryStart until the connect flow finishes or fails.
                // It writes to the same TransactionState that was handed to the flows.
                TransactionState.Latitude = double.IsNaN(e.Position.Location.Latitude) ? 0 : float.Parse(e.Position.Location.Latitude.ToString());
                TransactionState.Longitude = double.IsNaN(e.Position.Location.Longitude) ? 0 : float.Parse(e.Position.Location.Longitude.ToString());
            }
            catch
            { }

        }

        /// <summary>
        /// Unsubscribes before stopping so that no more position updates reach TransactionState.
        /// Setting the field to null makes a second call do nothing.
        /// </summary>
        private void ReleaseWatcher()
        {
            if (watcher != null)
            {
                watcher.PositionChanged -= watcher_PositionChanged;
                watcher.Stop();
                watcher.Dispose();
                watcher = null;
            }
        }

        /// <summary>
        /// Drives the flow chain. A continuing result with a NextFlow starts that flow with the
        /// same manager and the finished flow's class name. A continuing result without one ends
        /// the chain successfully, and a non-continuing result goes to the error handler.
        /// </summary>
        protected override void DidReceiveResult(FlowState flowState, FlowStateResult result)
        {
            // Cleared first, so StartLastTransaction, reached from the handlers below, finds no
            // running flow to cancel.
            _CurrentFlowState = null;
            if (result.IsContinuation)
            {
                if (result.NextFlow != null)
                {
                    FlowState nextFlow = result.NextFlow;
                    _CurrentFlowState = nextFlow.InitWithDelegate(DidReceiveResult, TorvovanManager, flowState.ClassName(), result.NextArgs);
                    _CurrentFlowState.Execute();
                }
                else
                {
                    CurrentFlowDidFinished(flowState);
                }
            }
            else
            {
                CurrentFlowDidError(flowState);
            }
        }

        /// <summary>
        /// Acts on the button the user pressed according to the pending Action. Some actions run
        /// only on OK, while others run whatever the result.
        /// </summary>
        void messageBoxCloseAction(MessageBoxResult result)
        {
            switch (Action)
            {
                case FlowLoopAction.ToAccount:
                    if (result == MessageBoxResult.OK)
                    {
                        CallBack.BackToTerminal();
                    }
                    break;
                case FlowLoopAction.ToLogin:
                    if (result == MessageBoxResult.OK)
                    {
                        CallBack.Logout();
                    }
                    break;
                case FlowLoopAction.AutoCargoCancel:
                    EMVCore.Common.CallBack.BackToTerminal();
                    break;
                case FlowLoopAction.ToCallBack:
                    EMVCore.Common.CallBack.BackToTerminal();
                    break;
                // StartLastTransaction and StartNextFlow both lead to the send-log path.
                case FlowLoopAction.StartLastTransaction:
                    StartLastTransaction(null);
                    break;
                case FlowLoopAction.StartNextFlow:
                    StartLastTransaction(null);
                    break;
                case FlowLoopAction.ToCallBackForCreditSDSecure:
                    if (result == MessageBoxResult.OK)
                        EMVCore.Common.CallBack.BackToTerminal();
                    break;
            }

            // Reset afterwards so that a later message cannot replay a stale action.
            Action = FlowLoopAction.NoneAction;
        }

        /// <summary>
        /// Stops location updates, closes the session, then branches on ValueState.FlowType. That
        /// field names the flow this controller last built args for, not a flow that was chained
        /// through NextFlow.
        /// </summary>
        protected override void CurrentFlowDidError(FlowState flowState)
        {
            ReleaseWatcher();
            CallBack.CloseIndicator();
            TorvovanManager.CloseSession();
            // Because the manager is nulled here, StartLastTransaction creates a fresh EAManager
            // for the send-log flow.
            TorvovanManager = null;
            Action = FlowLoopAction.NoneAction;
            switch (ValueState.FlowType)
            {
                case PreSettlementStateArgs.PreSettlementFlowTypes.UpdateDevice:
                    // A treated failure starts the send-log path at once. Otherwise a message is
                    // shown first, and the StartNextFlow action starts the send-log path after the
                    // box closes.
                    if (flowState.Result.IsTreated)
                    {
                        StartLastTransaction(null);
                    }
                    else
                    {
                        Action = FlowLoopAction.StartNextFlow;
                        ValueState.DeletedLog = false;
                        messageBoxCloseAction(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessageType.M3006), CoreMessage.GetMessage(CoreMessageType.M1601)));
                    }
                    return;

                // Failure of the send-log flow itself returns to the terminal; the manager was
                // already closed above.
                case PreSettlementStateArgs.PreSettlementFlowTypes.SendLog:
                    CallBack.BackToTerminal();
                    break;
            }
        }

        /// <summary>
        /// Unlike the error path, the UpdateDevice case does not close the manager. It hands the
        /// manager and TransactionState to SwipeOrInsertViewController, which then executes with
        /// them.
        /// </summary>
        protected override void CurrentFlowDidFinished(FlowState flowState)
        {
            ReleaseWatcher();
            CallBack.CloseIndicator();
            switch (ValueState.FlowType)
            {
                case PreSettlementStateArgs.PreSettlementFlowTypes.UpdateDevice:
                    DirectoryInfo di = new DirectoryInfo(Directory.GetCurrentDirectory() + @"\" + MPIConstant.DOWNLOAD_FILE_TEMP_PATH);
                    if (di.Exists)
                    {
                        di.Delete(true);
                    }
                    SwipeOrInsertViewController swipeOrInsertController = new SwipeOrInsertViewController();
                    // Recurring maps to the same swipe type as Settlement, because its recurring
                    // details already sit in TransactionState. Any other value leaves
                    // SwipeOrInsertType at its default.
                    switch (preSettlementType)
                    {
                        case PreSettlementTypes.Settlement:
                            swipeOrInsertController.SwipeOrInsertType = SwipeOrInsertViewController.SwipeOrInsertTypes.Settlement;
                            break;
                        case PreSettlementTypes.Recurring:
                            swipeOrInsertController.SwipeOrInsertType = SwipeOrInsertViewController.SwipeOrInsertTypes.Settlement;
                            break;
                        case PreSettlementTypes.Cancel:
                            swipeOrInsertController.SwipeOrInsertType = SwipeOrInsertViewController.SwipeOrInsertTypes.Cancel;
                            break;
                    }
                    swipeOrInsertController.TorvovanManager = this.TorvovanManager;
                    swipeOrInsertController.TransactionState = transactionState;
                    swipeOrInsertController.Execute();
                    break;

                case PreSettlementStateArgs.PreSettlementFlowTypes.SendLog:
                    // The send-log flow is the last step, so the session is closed here before
                    // returning to the terminal.
                    TorvovanManager.CloseSession();
                    TorvovanManager = null;
                    CallBack.BackToTerminal();
                    break;
            }
        }

        /// <summary>
        /// Starts the send-log flow when ValueState reports a deleted log; otherwise it closes the
        /// session and returns to the terminal without sending.
        /// </summary>
        private void StartLastTransaction(FlowState flowState)
        {
            // Usually reached after CurrentFlowDidError has nulled the manager, so a new one is
            // created here.
            if (TorvovanManager == null)
            {
                TorvovanManager = new EAManager();
            }
            if (!ValueState.HasDeletedLog)
            {
                TorvovanManager.CloseSession();
                TorvovanManager = null;
                CallBack.BackToTerminal();
                return;
            }
            // Cancels any flow still running before replacing it; when called from the result
            // handlers, this field is already null.
            if (_CurrentFlowState != null)
            {
                _CurrentFlowState.Cancel();
            }
            FlowState preSettlementSendLog = new PreSettlementSendLog();
            // CreateArgsValue switches the shared ValueState to SendLog, so a later finish or
            // error is handled by the SendLog branches.
            _CurrentFlowState = preSettlementSendLog.InitWithDelegate(DidReceiveResult, TorvovanManager, null, CreateArgsValue(PreSettlementStateArgs.PreSettlementFlowTypes.SendLog));
            _CurrentFlowState.Execute();
        }

        /// <summary>
        /// Fills and returns the single ValueState object, creating it on first use. Every call
        /// overwrites FlowType on that same object.
        /// </summary>
        private PreSettlementStateArgs CreateArgsValue(PreSettlementStateArgs.PreSettlementFlowTypes flowType)
        {
            if (ValueState == null)
            {
                ValueState = new PreSettlementStateArgs();
            }
            ValueState.FlowType = flowType;
            switch (ValueState.FlowType)
            {
                case PreSettlementStateArgs.PreSettlementFlowTypes.UpdateDevice:
                    // TransactionState is created only if the caller did not already set it
                    // through the property.
                    if (TransactionState == null)
                    {
                        TransactionState = new TransactionStateArgs();
                    }
                    TransactionState.Amount = this.Amount;
                    TransactionState.ShopSlipNo = this.ShopSlipNo;
                    // A null order id becomes an empty string.
                    TransactionState.OrderIdGUID = string.IsNullOrEmpty(this.OrderIdGUID) ? string.Empty : this.OrderIdGUID;
                    TransactionState.UsePayId = this.UsePayID;
                    TransactionState.Opt1 = this.Opt1;
                    TransactionState.Opt2 = this.Opt2;
                    TransactionState.Opt3 = this.Opt3;
                    TransactionState.Opt4 = this.Opt4;
                    TransactionState.Opt5 = this.Opt5;

                    switch (preSettlementType)
                    {
                        case PreSettlementTypes.Settlement:
                            // Example: an Amount of 0 gives AuthMode "00", and an Amount of 1500
                            // gives "10".
                            if (TransactionState.Amount == 0)
                            {
                                TransactionState.AuthMode = "00";
                            }
                            else
                            {
                                TransactionState.AuthMode = "10";
                            }
                            break;

                        case PreSettlementTypes.Recurring:
                            TransactionState.IsRecurring = true;
                            // The amount is replaced by the recurring initial cost, so the
                            // AuthMode choice below depends on InitialCost, not on Amount.
                            TransactionState.Amount = RecurringInfo.InitialCost;
                            TransactionState.BillingCount = RecurringInfo.BillingCount;
                            TransactionState.BillingCountUnit = RecurringInfo.BillingCountUnit;
                            TransactionState.BillingInterval = RecurringInfo.BillingInterval;
                            TransactionState.BillingUnit = RecurringInfo.BillingUnit;
                            TransactionState.FirstBillingDate = RecurringInfo.FirstBillingDate;
                            TransactionState.MemberName = RecurringInfo.MemberName;
                            TransactionState.MemberNameKana = RecurringInfo.MemberNameKana;
                            TransactionState.MemberTel = RecurringInfo.MemberTel;
                            TransactionState.MemberMail = RecurringInfo.MemberMail;
                            TransactionState.RecurringAmount = RecurringInfo.RecurringAmount;
                            TransactionState.RecurringID = RecurringInfo.RecurringID;
                            TransactionState.RecurringStopDate = RecurringInfo.RecurringStopDate;
                            TransactionState.Remarks = RecurringInfo.Remarks;
                            TransactionState.UseReceipt = RecurringInfo.UseReceipt;
                            // This later assignment overrides the true value set at the start of
                            // this case.
                            TransactionState.IsRecurring = RecurringInfo.IsRecurring;

                            if (TransactionState.Amount == 0)
                            {
                                TransactionState.AuthMode = "00";
                            }
                            else
                            {
                                TransactionState.AuthMode = "10";
                            }
                            break;

                        case PreSettlementTypes.Cancel:
                            // Cancel keeps the caller's amount and adds the receipt number;
                            // IsModeReturn selects "75" instead of "60".
                            TransactionState.AuthMode = IsModeReturn ? "75" : "60";
                            TransactionState.Amount = this.Amount;
                            TransactionState.ReceiptNum = receiptNum;
                            break;
                    }
                    TripleDes objTripleDes = new TripleDes();
                    // Fallback is enabled only when the decrypted configuration value equals
                    // "TRUE" after upper-casing. A configuration value that is not valid Base64
                    // makes Convert.FromBase64String throw out of this method.
                    TransactionState.CanFallback = String.Equals(objTripleDes.Decryptor(Convert.FromBase64String(MPISettingsXML.Value.AppConfig.App_Config_Key_Fallback)).ToUpper(), true.ToString().ToUpper()) ? true : false;

                    // The flows receive the same TransactionStateArgs object that the location
                    // watcher keeps writing to.
                    ValueState.TransactionState = TransactionState;
                    break;

                // SendLog adds no fields; it reuses the TransactionState already attached to
                // ValueState by the UpdateDevice call.
                case PreSettlementStateArgs.PreSettlementFlowTypes.SendLog:

                    break;
            }
            return ValueState;
        }

        /// <summary>
        /// Set by the caller. It decides the AuthMode and recurring fields in CreateArgsValue and
        /// the swipe type used after the device update.
        /// </summary>
        public enum PreSettlementTypes : uint
        {
            Settlement,
            Recurring,
            Cancel
        }

        /// <summary>
        /// Tells messageBoxCloseAction what to do once a message box closes.
        /// </summary>
        private enum FlowLoopAction : uint
        {
            NoneAction,
            ToAccount,
            ToLogin,
            AutoCargoCancel,
            ToCallBack,
            StartLastTransaction,
            StartNextFlow,
            ToCallBackForCreditSDSecure
        }
        #endregion method
    }
}
