/*
 * Runs one settlement step on the payment terminal. It starts an IC or MS flow state and chains
 * flow states through DidReceiveResult until one reports an error or has no next flow, then routes
 * on the flow type stored in FlowArgs. FlowArgs and mFlowState are shared by every step, and
 * FlowStateArgsWithFlowType rewrites FlowArgs.FlowType, so once SendLogWithCallerFlowState starts
 * a send-log flow, later results take the SendLog branches. A finished IC or MS flow closes the
 * EAManager session and then returns to the terminal, retries payment, or passes TransactionState
 * to a sign or receipt controller. A cancel confirmation or an unhandled IC/MS error goes through
 * OnClosePopup, which starts the send-log flow.
 */
using BelmeTia.Common;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal;
using System.Windows;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Settlement;
using EMVCore.TorvovanTerminal.Others.Settings;
using EMVCore.TorvovanTerminal.FlowState.AuthByIC;
using EMVCore.TorvovanTerminal.FlowState.AuthByMS;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.Others.Utility;
using BelmeTia.Others.Http;
using EMVCore.TorvovanTerminal.Others.Http;
using System.Threading.Tasks;

namespace BelmeTia.Controller
{
    public class SettlementViewController : AbstractViewController
    {
        /// <summary>
        /// Where control goes once the send-log flow ends, whether it finishes or fails; read in
        /// CurrentFlowDidFinished and CurrentFlowDidError.
        /// </summary>
        public enum SendLogAfterTypes : uint
        {
            TopMenu,
            Logout
        }
        /// <summary>
        /// Records which prompt was just shown, so OnClosePopup knows how to act on the button
        /// pressed.
        /// </summary>
        public enum MsgTypes : uint
        {
            None,
            TopMenu,
            Logout,
            Error,
            Cancel,
        }
        /// <summary>
        /// Chooses the first flow state that ExecuteController creates.
        /// </summary>
        public enum SettlementViewTypes : uint
        {
            IC,
            MS,
        }

        /// <summary>
        /// Set just before a prompt is handled and set back to None at the end of every
        /// OnClosePopup, so a later popup cannot act on an old type.
        /// </summary>
        private MsgTypes mMsgType = MsgTypes.None;
        /// <summary>
        /// Becomes true once a confirmed send-log has started; while it is true, a failing IC or MS
        /// flow neither starts another send-log nor shows an error.
        /// </summary>
        private bool mIsCommitted = false;

        // Property
        private FlowState _flowState;
        /// <summary>
        /// The flow state now running. DidReceiveResult clears it first and then replaces it with
        /// the next state, and SendLogWithCallerFlowState cancels it only when it is non-null.
        /// </summary>
        private FlowState mFlowState { get => _flowState; set => _flowState = value; }
        public SendLogAfterTypes SendLogAfterType { get; set; }

        /// <summary>
        /// Can be null after CloseTorvovanManagerSession or after a finished send-log;
        /// SendLogWithCallerFlowState creates a new one when it finds null.
        /// </summary>
        public EAManager TorvovanManager { get; set; }
        public TransactionStateArgs TransactionState { get; set; }
        public SettlementViewTypes ViewType { get; set; }
        /// <summary>
        /// Created on first use by FlowStateArgsWithFlowType, and the same instance is handed to
        /// every flow state; its FlowType and AfterType drive the routing below.
        /// </summary>
        public SettlementStateArgs FlowArgs { get; set; }

        protected override void InitController()
        {

        }
        protected override void ExecuteController()
        {
            // The reset callback on CallBack is cleared before the first flow state starts.
            CallBack.CallResetProcessing = null;

            FlowState firstFlowState = null;
            SettlementStateArgs.SettlementFlowType flowType = SettlementStateArgs.SettlementFlowType.IC;
            switch (ViewType)
            {
                case SettlementViewTypes.IC:
                    firstFlowState = new BelmeTia.TorvovanTerminal.FlowState.Settlement.SettlementAuthByICEx();
                    flowType = SettlementStateArgs.SettlementFlowType.IC;
                    break;
                case SettlementViewTypes.MS:
                    firstFlowState = new BelmeTia.TorvovanTerminal.FlowState.Settlement.SettlementAuthByMSEx();
                    flowType = SettlementStateArgs.SettlementFlowType.MS;
                    break;
            }
            // InitWithDelegate returns the instance kept in mFlowState. The first state passes its
            // own class name as the caller name, and its result comes back through
            // DidReceiveResult.
            mFlowState = firstFlowState.InitWithDelegate(DidReceiveResult, TorvovanManager, firstFlowState.ClassName(), FlowStateArgsWithFlowType(flowType));
            mFlowState.Execute();
        }

        /// <summary>
        /// Asks for confirmation with OK/Cancel. On OK, the Cancel message type makes OnClosePopup
        /// mark the settlement committed and start a send-log that ends at the top menu; it returns
        /// true only for OK.
        /// </summary>
        protected override bool ResetProcess()
        {
            MessageBoxResult result = ShowMessages.ShowMessage((CoreMessage.GetMessage("Exception_1406")), (CoreMessage.GetMessage("Exception_1409")), MessageBoxButton.OKCancel, MessageBoxImage.Question);
            if (result == MessageBoxResult.OK)
            {
                this.mMsgType = MsgTypes.Cancel;
                OnClosePopup(result);
            }

            return result == MessageBoxResult.OK;
        }
        /// <summary>
        /// Acts on the button from the last prompt according to mMsgType. TopMenu, Logout and
        /// Cancel need OK before they start a send-log, while Error starts one that returns to the
        /// top menu whatever was pressed. Only the Error path leaves mIsCommitted unchanged.
        /// </summary>
        private void OnClosePopup(MessageBoxResult result)
        {
            switch (mMsgType)
            {
                case MsgTypes.TopMenu:
                    if (result == MessageBoxResult.OK)
                    {
                        mIsCommitted = true;
                        SendLogAfterType = SendLogAfterTypes.TopMenu;
                        SendLogWithCallerFlowState(null);
                    }
                    break;

                case MsgTypes.Logout:
                    if (result == MessageBoxResult.OK)
                    {
                        mIsCommitted = true;
                        SendLogAfterType = SendLogAfterTypes.Logout;
                        SendLogWithCallerFlowState(null);
                    }
                    break;

                case MsgTypes.Error:
                    SendLogAfterType = SendLogAfterTypes.TopMenu;
                    SendLogWithCallerFlowState(null);
                    break;

                case MsgTypes.Cancel:
                    if (result == MessageBoxResult.OK)
                    {
                        mIsCommitted = true;
                        SendLogAfterType = SendLogAfterTypes.TopMenu;
                        SendLogWithCallerFlowState(null);
                    }
                    break;

                case MsgTypes.None:
                    break;
            }

            mMsgType = MsgTypes.None;
        }

        /// <summary>
        /// Changes and returns the shared FlowArgs, not a copy. IC and MS copy this controller's
        /// TransactionState into it, while SendLog keeps whatever TransactionState it already held.
        /// For example, after an IC flow, a call with SendLog sets FlowType to SendLog and keeps
        /// the IC transaction state.
        /// </summary>
        private SettlementStateArgs FlowStateArgsWithFlowType(SettlementStateArgs.SettlementFlowType flowType)
        {
            if (FlowArgs == null)
            {
                FlowArgs = new SettlementStateArgs();
            }

            FlowArgs.FlowType = flowType;
            switch (FlowArgs.FlowType)
            {
                case SettlementStateArgs.SettlementFlowType.IC:
                    FlowArgs.TransactionState = TransactionState;
                    break;
                case SettlementStateArgs.SettlementFlowType.MS:
                    FlowArgs.TransactionState = TransactionState;
                    break;
                case SettlementStateArgs.SettlementFlowType.SendLog:
                    break;
            }

            return FlowArgs;
        }

        /// <summary>
        /// Every call in this class passes null, so the caller name given to SettlementSendLog is
        /// an empty string. The running flow is cancelled and the session closed before the
        /// send-log state is set up on the same manager.
        /// </summary>
        public void SendLogWithCallerFlowState(FlowState flowState)
        {
            if (TorvovanManager == null)
            {
                TorvovanManager = new EAManager();
            }

            if (mFlowState != null)
            {
                mFlowState.Cancel();
            }
            TorvovanManager.CloseSession();

            mFlowState = new SettlementSendLog();
            // FlowStateArgsWithFlowType switches FlowArgs to SendLog here, which sends the later
            // result into the SendLog branches.
            mFlowState.InitWithDelegate(DidReceiveResult, TorvovanManager, flowState == null ? string.Empty : flowState.ClassName(), FlowStateArgsWithFlowType(SettlementStateArgs.SettlementFlowType.SendLog));
            mFlowState.Execute();
        }

        /// <summary>
        /// Three outcomes: no continuation is an error, a continuation without NextFlow is a
        /// finish, and otherwise the next state starts with this state's class name and
        /// result.NextArgs. Because mFlowState is cleared first, a send-log started from the error
        /// or finish handlers has nothing to cancel.
        /// </summary>
        protected override void DidReceiveResult(FlowState flowState, FlowStateResult result)
        {
            this.mFlowState = null;

            if (!result.IsContinuation)
            {
                CurrentFlowDidError(flowState);
            }
            else if (result.NextFlow == null)
            {
                CurrentFlowDidFinished(flowState);
            }
            else
            {
                FlowState next = result.NextFlow;

                this.mFlowState = next.InitWithDelegate(DidReceiveResult, TorvovanManager, flowState.ClassName(), result.NextArgs);
                this.mFlowState.Execute();
            }
        }

        /// <summary>
        /// Routes on FlowArgs.FlowType, not on which state failed. For IC or MS, a failure reported
        /// by a SettlementSendLog instance is ignored. Otherwise, if not yet committed, a treated
        /// result starts the send-log at once and an untreated one shows an error whose popup then
        /// starts it.
        /// </summary>
        protected override void CurrentFlowDidError(FlowState flowState)
        {
            mMsgType = MsgTypes.None;
            switch (FlowArgs.FlowType)
            {
                case SettlementStateArgs.SettlementFlowType.IC:
                case SettlementStateArgs.SettlementFlowType.MS:
                    if (flowState.GetType() != typeof(SettlementSendLog))
                    {
                        if (!mIsCommitted)
                        {
                            if (flowState.Result.IsTreated)
                            {
                                SendLogWithCallerFlowState(null);
                            }
                            else
                            {
                                this.mMsgType = MsgTypes.Error;
                                OnClosePopup(ShowMessages.ShowMessage((CoreMessage.GetMessage("Exception_1801")), (CoreMessage.GetMessage("Exception_1804"))));
                            }
                        }
                    }

                    break;

                // A failed send-log still navigates, the same way a finished one does.
                case SettlementStateArgs.SettlementFlowType.SendLog:
                    switch (SendLogAfterType)
                    {
                        case SendLogAfterTypes.TopMenu:
                            CallBack.BackToTerminal();
                            break;

                        case SendLogAfterTypes.Logout:
                            CallBack.Logout();
                            break;
                    }

                    break;

                // For any other flow type, mMsgType is None here, so OnClosePopup only resets it
                // after the message.
                default:
                    if (!flowState.Result.IsTreated)
                    {
                        OnClosePopup(ShowMessages.ShowMessage((CoreMessage.GetMessage("Exception_1301")), (CoreMessage.GetMessage("Exception_1304"))));
                    }
                    break;
            }
        }

        /// <summary>
        /// IC and MS hand over to their AfterType handlers. A finished send-log closes any session,
        /// drops the manager, and then goes to the top menu or logs out.
        /// </summary>
        protected override void CurrentFlowDidFinished(FlowState flowState)
        {
            switch (FlowArgs.FlowType)
            {
                case SettlementStateArgs.SettlementFlowType.IC:
                    CurrentFlowDidFinishedBySale();
                    break;

                case SettlementStateArgs.SettlementFlowType.MS:
                    CurrentFlowDidFinishedByMS();
                    break;

                case SettlementStateArgs.SettlementFlowType.SendLog:
                    if (TorvovanManager != null)
                    {
                        TorvovanManager.CloseSession();
                    }
                    TorvovanManager = null;

                    switch (SendLogAfterType)
                    {
                        case SendLogAfterTypes.TopMenu:
                            CallBack.BackToTerminal();
                            break;

                        case SendLogAfterTypes.Logout:
                            CallBack.Logout();
                            break;
                    }

                    break;
            }
        }

        /// <summary>
        /// Handles the IC flow by AfterType, and every branch ends the manager session before
        /// leaving. In Sign, the session closes before SignViewController runs, and no manager is
        /// passed to it. In Receipt, the session stays open while the display command is written
        /// and closes only after the information message.
        /// </summary>
        private void CurrentFlowDidFinishedBySale()
        {
            switch (FlowArgs.AfterType)
            {
                case SettlementStateArgs.SettlementAfterType.TopMenu:
                    CloseTorvovanManagerSession();
                    CallBack.BackToTerminal();
                    break;

                case SettlementStateArgs.SettlementAfterType.PreSettlement:
                    CloseTorvovanManagerSession();
                    CallBack.RetryPayment();
                    break;

                case SettlementStateArgs.SettlementAfterType.Sign:
                    CloseTorvovanManagerSession();
                    TransactionStateArgs args = this.TransactionState;
                    SignViewController svc = new SignViewController();
                    svc.TerminalSerial = args.TerminalSerial;
                    svc.Amount = args.Amount;
                    svc.ReceiptNum = args.ReceiptNum;
                    svc.PayId = args.PayId;
                    svc.AuthMode = args.AuthMode;
                    svc.ProcessDay = StringUtility.ConvertToDateTime(args.ProcessDay);
                    svc.TransactionState = args;
                    svc.Execute();

                    break;

                case SettlementStateArgs.SettlementAfterType.Receipt:
                    CallBack.CloseIndicator();
                    // Sends a DisplayText command, built by MPICommandCreater with the argument
                    // "1", to the terminal through the still-open manager.
                    TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, "1"));
                    // DialogCloseTimeInformation is read as whole seconds and int.Parse throws on
                    // anything else. For example, "5" shows the message on a background task,
                    // waits up to 5000 ms, and then calls CloseMessage; when the setting is empty,
                    // the message blocks until OK.
                    if (SettingsXML.Value.BasicSettings.DialogCloseTimeInformation != null && !string.IsNullOrEmpty(SettingsXML.Value.BasicSettings.DialogCloseTimeInformation))
                    {
                        Task.Run(ShowInformationMessage_PAYSIGH).Wait(int.Parse(SettingsXML.Value.BasicSettings.DialogCloseTimeInformation) * 1000);
                        ShowMessages.CloseMessage();
                    }
                    else
                    {
                        ShowMessages.ShowMessage((CoreMessage.GetMessage("Information_3101"))
                        , (CoreMessage.GetMessage("Information_3104")), MessageBoxButton.OK, MessageBoxImage.Information);
                    }

                    CloseTorvovanManagerSession();
                    TransactionStateArgs transactionArgs = this.TransactionState;
                    ReceiptViewController rvc = new ReceiptViewController();
                    rvc.TerminalSerial = transactionArgs.TerminalSerial;
                    rvc.Amount = transactionArgs.Amount;
                    rvc.PayMethod = transactionArgs.SelectedPayMethod;
                    rvc.PayTimes = transactionArgs.SelectedPayTimes;
                    rvc.ReceiptNum = transactionArgs.ReceiptNum;
                    rvc.PayId = transactionArgs.PayId;
                    rvc.ProcessDay = StringUtility.ConvertToDateTime(transactionArgs.ProcessDay);
                    rvc.TransactionState = transactionArgs;
                    rvc.Execute();
                    break;
            }
        }

        /// <summary>
        /// Handles the MS flow for TopMenu, PreSettlement and Sign; any other AfterType does
        /// nothing here. In Sign, the session is closed but the manager reference is kept, and
        /// PayMethod and PayTimes are passed on as well, which the IC path does not do.
        /// </summary>
        private void CurrentFlowDidFinishedByMS()
        {
            switch (FlowArgs.AfterType)
            {
                case SettlementStateArgs.SettlementAfterType.TopMenu:
                    CloseTorvovanManagerSession();
                    CallBack.BackToTerminal();
                    break;

                case SettlementStateArgs.SettlementAfterType.PreSettlement:
                    CloseTorvovanManagerSession();
                    CallBack.RetryPayment();
                    break;

                case SettlementStateArgs.SettlementAfterType.Sign:
                    TorvovanManager.CloseSession();
                    TransactionStateArgs args = this.TransactionState;
                    SignViewController svc = new SignViewController();
                    svc.TerminalSerial = args.TerminalSerial;
                    svc.Amount = args.Amount;
                    svc.PayMethod = args.SelectedPayMethod;
                    svc.PayTimes = args.SelectedPayTimes;
                    svc.ReceiptNum = args.ReceiptNum;
                    svc.PayId = args.PayId;
                    svc.AuthMode = args.AuthMode;
                    svc.ProcessDay = StringUtility.ConvertToDateTime(args.ProcessDay);
                    svc.TransactionState = args;
                    svc.Execute();

                    break;
            }
        }
        /// <summary>
        /// Needs a non-null TorvovanManager, and leaves it null afterwards.
        /// </summary>
        private void CloseTorvovanManagerSession()
        {
            TorvovanManager.CloseSession();
            TorvovanManager = null;
        }

        /// <summary>
        /// Static so that it can be passed straight to Task.Run; shows the same message as the
        /// untimed branch in the Receipt case.
        /// </summary>
        private static void ShowInformationMessage_PAYSIGH()
        {
            ShowMessages.ShowMessage((CoreMessage.GetMessage("Information_3101"))
           , (CoreMessage.GetMessage("Information_3104")), MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }
}
