/*
 * Drives a card-status check on the reader as a chain of flow states, either with settlement or
 * without it, and then routes the terminal to its next screen. ExecuteController starts the first
 * state. Each state reports back through DidReceiveResult, which runs the next state it names or
 * hands off to CurrentFlowDidFinished or CurrentFlowDidError. Errors and resets show a message box
 * and note which case is open in an error-flow field. ResultOfMessageBox then usually cancels the
 * running state and starts a log-sending flow, and the stored error type decides whether its end
 * returns to the terminal or logs out. One shared argument object, whose FlowType is rewritten
 * before each new flow, tells the end and error handlers which kind of flow just reported.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Net;

using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.Others.Utility;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert;

using BelmeTia.Others.Http;
using BelmeTia.Utility;
using BelmeTia.Common;

namespace BelmeTia.Controller
{
    public class SwipeOrInsertViewController : AbstractViewController
    {
        /// <summary>
        /// Decides where control goes once the log-sending flow ends: NoRetry returns to the
        /// terminal and CompleteRetry logs out. ResultOfMessageBox sets it just before starting
        /// that flow.
        /// </summary>
        private enum ErrorType : uint
        {
            NoRetry = 0,
            CompleteRetry = 1,
            LogOut = 2
        }

        /// <summary>
        /// Records which message box is showing so ResultOfMessageBox can react to its answer; it
        /// is set before a box is shown and put back to UnknownFlow once the answer has been
        /// handled.
        /// </summary>
        private enum ErrorFlow : uint
        {
            UnknownFlow = 0,
            SettlementFlow = 1,
            CancelFlow = 2,
            ReadErrorFlow = 3,
            CommunicationErrorFlow = 4,
            ResetFlow = 5,
            ErrLogout = 6
        }

        /// <summary>
        /// Set by the caller before Execute; ExecuteController uses it to pick the first
        /// card-status state and the matching flow type.
        /// </summary>
        public enum SwipeOrInsertTypes : uint
        {
            Settlement = 0,     // Settlement only
            Cancel = 1          // No settlement only
        }

        /// <summary>
        /// The single argument object handed to every flow this controller starts; its FlowType
        /// tells the end and error handlers which flow reported.
        /// </summary>
        SwipeOrInsertStateArgs _SwipeOrInsertStateArgs;
        /// <summary>
        /// Set once the user confirms a cancel, settlement or reset. After that, errors reported by
        /// a settlement or cancel flow are ignored, because a log flow is already under way.
        /// </summary>
        private bool isCancel = false;
        private ErrorType errorType = ErrorType.NoRetry;
        private SwipeOrInsertTypes _swipeOrInsertType = SwipeOrInsertTypes.Settlement;
        private EAManager _TorvovanManager;
        private TransactionStateArgs _TransactionState;

        /// <summary>
        /// The state currently running, or null between a result arriving and the next state
        /// starting; StartUpAPI cancels it before starting the log flow.
        /// </summary>
        FlowState curFlow;

        private ErrorFlow currentErrorFlow = ErrorFlow.UnknownFlow;

        public SwipeOrInsertViewController() { ;}

        private void SetErrorFlow(ErrorFlow errorFlow)
        {
            currentErrorFlow = errorFlow;
        }

        private ErrorFlow GetErrorFlow()
        {
            return currentErrorFlow;
        }

        private void SetFlowState(FlowState flow)
        {
            curFlow = flow;
        }

        private FlowState GetFlowState()
        {
            return curFlow;
        }

        public SwipeOrInsertTypes SwipeOrInsertType
        {
            get { return _swipeOrInsertType; }
            set { _swipeOrInsertType = value; }
        }

        /// <summary>
        /// Reader manager shared with every flow state. It is released and set to null at the end
        /// of most paths, recreated by StartUpAPI when needed, and passed on unchanged to
        /// ForwardViewController.
        /// </summary>
        public EAManager TorvovanManager
        {
            get { return _TorvovanManager; }
            set { _TorvovanManager = value; }
        }

        public TransactionStateArgs TransactionState
        {
            get { return _TransactionState; }
            set { _TransactionState = value; }
        }

        /// <summary>
        /// Processing when popup menu is selected
        /// </summary>
        /// <param name="result">Result</param>
        private void ResultOfMessageBox(MessageBoxResult result)
        {
            // Depending on the error flow
            switch (GetErrorFlow())
            {
                // A confirmed cancel stops the running state and sends the log, then logs the user
                // out because of CompleteRetry.
                case ErrorFlow.CancelFlow:
                    if (result == MessageBoxResult.OK)
                    {
                        isCancel = true;
                        errorType = ErrorType.CompleteRetry;
                        StartUpAPI(null);
                    }
                    break;
                // A confirmed settlement or reset ends in the same log flow but returns to the
                // terminal because of NoRetry; any other answer does nothing here beyond clearing
                // the error flow.
                case ErrorFlow.SettlementFlow:
                    if (result == MessageBoxResult.OK)
                    {
                        isCancel = true;
                        errorType = ErrorType.NoRetry;
                        StartUpAPI(null);
                    }
                    break;
                // The answer is not checked: a communication error always sends the log and then
                // returns to the terminal.
                case ErrorFlow.CommunicationErrorFlow:
                    errorType = ErrorType.NoRetry;
                    StartUpAPI(null);
                    break;
                case ErrorFlow.ResetFlow:
                    if (result == MessageBoxResult.OK)
                    {
                        isCancel = true;
                        errorType = ErrorType.NoRetry;
                        StartUpAPI(null);
                    }
                    break;
                // A failed server reply, and any other case including UnknownFlow used for card
                // read failures, go straight back to the terminal without sending the log.
                case ErrorFlow.ErrLogout:
                    CallBack.BackToTerminal();
                    break;
                default:
                    CallBack.BackToTerminal();
                    break;
            }
            // Cleared after every answer so a later box cannot act on a stale case.
            SetErrorFlow(ErrorFlow.UnknownFlow);
        }
        /// <summary>
        /// Start API
        /// </summary>
        /// <param name="flowState">Current FlowState</param>
        private void StartUpAPI(FlowState flowState)
        {
            // Created here because the SendLog end and ReleaseTorvovanManager leave this property
            // null.
            if (TorvovanManager == null)
            {
                TorvovanManager = new EAManager();
            }
            // The running state is cancelled and the reader session closed before the log flow
            // starts on the same manager.
            if (GetFlowState() != null)
            {
                GetFlowState().Cancel();
            }

            TorvovanManager.CloseSession();

            SetFlowState(new SwipeOrInsertSendLog());
            // The new state is stored before InitWithDelegate and its return value is not kept.
            // The previous-state name is empty because every caller passes null. InitStateArgs
            // switches the shared FlowType to SendLog, which routes this flow's result to the
            // SendLog branches.
            GetFlowState().InitWithDelegate(DidReceiveResult, TorvovanManager, null == flowState ? string.Empty : flowState.ClassName(), InitStateArgs(SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.SendLog));
            GetFlowState().Execute();
        }

        protected override void InitController()
        {
        }

        protected override void ExecuteController()
        {
            try
            {
                FlowState flowState = null;

                SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes flowType = SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement;

                // Settlement runs SwipeOrInsertCardStatus with Settlement args. Cancel runs
                // SwipeOrInsertCardStatusNoSettlement with Cancel args, which also turns off
                // fallback on the transaction state.
                switch (SwipeOrInsertType)
                {
                    case SwipeOrInsertTypes.Settlement:
                        flowState = new SwipeOrInsertCardStatus();
                        flowType = SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement;
                        break;
                    case SwipeOrInsertTypes.Cancel:
                        flowState = new SwipeOrInsertCardStatusNoSettlement();
                        flowType = SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Cancel;
                        break;
                }

                SetFlowState(flowState.InitWithDelegate(DidReceiveResult, TorvovanManager, null, InitStateArgs(flowType)));
                GetFlowState().Execute();
            }
            finally
            {
                // Runs even if starting the flow throws, so the reset button is enabled afterwards
                // in either case.
                CallBack.SetResetButtonEnable(true);
            }
        }

        /// <summary>
        /// Reset processing
        /// </summary>
        /// <returns>true processed/false unprocessed</returns>
        protected override bool ResetProcess()
        {
            // Asks for confirmation. On OK the reset goes through ResultOfMessageBox as ResetFlow,
            // which cancels the running state and sends the log before returning to the terminal;
            // the method returns true only for OK.
            MessageBoxResult result = ShowMessages.ShowMessage(CoreMessage.GetMessage(EMVCore.Common.Resources.CardReadingWait), CoreMessage.GetMessage(EMVCore.Common.Resources.ChargeCancelQuestion), MessageBoxButton.OKCancel, MessageBoxImage.Question);
            if (result == MessageBoxResult.OK)
            {
                SetErrorFlow(ErrorFlow.ResetFlow);
                ResultOfMessageBox(result);
            }
            return result == MessageBoxResult.OK;
        }
        protected override void DidReceiveResult(FlowState flowState, FlowStateResult result)
        {
            // Cleared first, so during the end and error handlers GetFlowState is null unless one
            // of them starts a new flow.
            SetFlowState(null);
            // A result that does not continue is an error. One that continues with no next state
            // ends the chain. Otherwise the named next state runs with the previous state's class
            // name and the arguments the result supplies.
            if (result.IsContinuation == false)
            {
                CurrentFlowDidError(flowState);
                return;
            }
            if (null == result.NextFlow)
            {
                CurrentFlowDidFinished(flowState);
                return;
            }
            FlowState nextFlowState = result.NextFlow;
            SetFlowState(nextFlowState.InitWithDelegate(DidReceiveResult, TorvovanManager, flowState.ClassName(), result.NextArgs));
            GetFlowState().Execute();
        }

        /// <summary>
        /// Processing with error
        /// </summary>
        /// <param name="flowState">Last executed FlowState</param>
        protected override void CurrentFlowDidError(FlowState flowState)
        {
            // Cleared so that, unless a branch sets a case, a message box shown here falls through
            // to the default path in ResultOfMessageBox.
            SetErrorFlow(ErrorFlow.UnknownFlow);

            //- Ignore if the error handling of each FlowState already has done
            switch (_SwipeOrInsertStateArgs.FlowType)
            {
                // A state that already handled its error (IsTreated) goes straight to the log
                // flow. Otherwise a communication error box is shown, and its answer starts the
                // log flow.
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement:
                    if (isCancel == false)
                    {
                        if (flowState.Result.IsTreated)
                        {
                            StartUpAPI(null);
                        }
                        else
                        {
                            SetErrorFlow(ErrorFlow.CommunicationErrorFlow);
                            ResultOfMessageBox(ShowMessages.ShowMessage(CoreMessage.GetMessage(EMVCore.Common.Resources.CommunicationErrSettlement), CoreMessage.GetMessage(EMVCore.Common.Resources.ErrTitleSettlement)));
                        }
                    }
                    return;
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Cancel:
                    if (isCancel == false)
                    {
                        if (flowState.Result.IsTreated)
                        {
                            StartUpAPI(null);
                        }
                        else
                        {
                            SetErrorFlow(ErrorFlow.CommunicationErrorFlow);
                            ResultOfMessageBox(ShowMessages.ShowMessage(CoreMessage.GetMessage(EMVCore.Common.Resources.CommunicationErrSettlement), CoreMessage.GetMessage(EMVCore.Common.Resources.ErrTitleSettlement)));
                        }
                    }
                    return;
                // The log flow itself failed. The stored error type still decides the destination,
                // as when it finishes, but the manager is left as it is.
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.SendLog:
                    switch (errorType)
                    {
                        case ErrorType.NoRetry:
                            CallBack.BackToTerminal();
                            break;
                        case ErrorType.CompleteRetry:
                            CallBack.Logout();
                            break;
                    }
                    return;
                // Any other flow type shows a card read failure box unless the state already
                // handled the error; with the error flow still UnknownFlow, its answer returns to
                // the terminal.
                default:
                    // If there is already a treatment, do not proceed any further
                    if (flowState.Result.IsTreated)
                    {
                        return;
                    }
                    ResultOfMessageBox(ShowMessages.ShowMessage(CoreMessage.GetMessage(EMVCore.Common.Resources.CardReadFailure), CoreMessage.GetMessage(EMVCore.Common.Resources.ReadFailure)));
                    break;
            }
        }

        /// <summary>
        /// End of processing
        /// </summary>
        protected override void CurrentFlowDidFinished(FlowState flowState)
        {
            // Dispatches by the shared FlowType, which InitStateArgs last set for the flow that
            // just ended.
            switch (_SwipeOrInsertStateArgs.FlowType)
            {
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement:
                    SettlementSucceeded();
                    break;
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Cancel:
                    CancelSucceeded();
                    break;
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.SendLog:
                    // The log flow's end closes and drops the manager, so StartUpAPI builds a
                    // fresh one the next time it runs.
                    TorvovanManager.CloseSession();
                    TorvovanManager = null;
                    switch (errorType)
                    {
                        case ErrorType.NoRetry:
                            CallBack.BackToTerminal();
                            break;
                        case ErrorType.CompleteRetry:
                            CallBack.Logout();
                            break;
                    }
                    break;
                default:
                    return;
            }
        }

        /// <summary>
        /// End of settlement processing
        /// </summary>
        private void SettlementSucceeded()
        {
            ForwardViewController forwardViewController;

            // AfterType is not set by this controller; it is read from the shared args object that
            // the flows were given.
            switch (_SwipeOrInsertStateArgs.AfterType)
            {
                case SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.TopMenu:
                    ReleaseTorvovanManager();
                    CallBack.BackToTerminal();
                    break;
                case SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.PreSettlement:
                    ReleaseTorvovanManager();
                    CallBack.RetryPayment();
                    break;
                // Starts another settlement check on the same manager, so the controller loops
                // until a different after type is reported.
                case SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.SwipeOrInsert:
                    SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes flowType = SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement;
                    FlowState flowState = new SwipeOrInsertCardStatus();
                    SetFlowState(flowState.InitWithDelegate(DidReceiveResult, TorvovanManager, null, InitStateArgs(flowType)));
                    GetFlowState().Execute();
                    break;
                // The manager is not released here; it and the transaction state pass to
                // ForwardViewController. PayMethod and PayTimes are comma lists, so "1,3" becomes
                // two entries and an empty string becomes one empty entry.
                case SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.Forward:
                    forwardViewController = new ForwardViewController();
                    forwardViewController.TorvovanManager = TorvovanManager;
                    forwardViewController.TransactionState = TransactionState;

                    forwardViewController.PayMethod = _SwipeOrInsertStateArgs.PayMethod.Split(',');
                    forwardViewController.PayTimes = _SwipeOrInsertStateArgs.PayTimes.Split(',');

                    forwardViewController.Execute();
                    break;
                default:
                    ReleaseTorvovanManager();
                    CallBack.BackToTerminal();
                    break;
            }
        }

        /// <summary>
        /// Close the reader session and release the manager
        /// </summary>
        private void ReleaseTorvovanManager()
        {
            // Needs a non-null manager; CancelSucceeded checks this first, while the other callers
            // rely on the flow having run with one.
            TorvovanManager.CloseSession();
            TorvovanManager = null;
        }

        /// <summary>
        /// Transaction edition API start-up
        /// </summary>
        private void ExecStartupTransactionEdit()
        {
            // The indicator is closed at the start of ReceivedResponse, which receives the post
            // result directly.
            CallBack.ShowIndicator(CoreMessage.GetMessage(EMVCore.Common.Resources.LogOffWait), false);
            TransactionStateArgs st = TransactionState;

            // Builds a void request. The card type is IC when CardType is IC_IC and magnetic
            // stripe otherwise, and the eTrack2 bytes are Base64 encoded. A longitude or latitude
            // of exactly 0 is sent as an empty string; any other value is formatted with
            // NUMBER_FORMAT_0000000000.
            HttpCommunicationEx hce = HttpCommunicationAPIUtilEx.HttpCommunicationWithVoid(st.CardType == TransactionStateArgs.CardTypes.IC_IC ? EMVCore.Common.MPIConstant.CARDTYPE_IC : EMVCore.Common.MPIConstant.CARDTYPE_MS, Convert.ToBase64String(st.eTrack2), st.Amount.ToString(), st.TerminalSerial, st.AuthMode, st.ReceiptNum, st.Longitude == 0 ? string.Empty : st.Longitude.ToString(StringUtility.NUMBER_FORMAT_0000000000), st.Latitude == 0 ? string.Empty : st.Latitude.ToString(StringUtility.NUMBER_FORMAT_0000000000), st.Opt1, st.Opt2, st.Opt3, st.Opt4, st.Opt5);
            ReceivedResponse(hce.ExecutePost());
        }

        /// <summary>
        /// Processing upon response reception
        /// </summary>
        /// <param name="response">HTTP reply</param>
        private void ReceivedResponse(TypeResponseData response)
        {
            CallBack.CloseIndicator();

            // A failed transport and an HTTP 408 reply both show the communication error box,
            // whose answer starts the log flow and then returns to the terminal.
            if (!response.Result)
            {
                SetErrorFlow(ErrorFlow.CommunicationErrorFlow);
                ResultOfMessageBox(ShowMessages.ShowMessage(CoreMessage.GetMessage(EMVCore.Common.Resources.CommunicationErrSettlement), CoreMessage.GetMessage(EMVCore.Common.Resources.ErrTitleSettlement)));
                return;
            }

            if (response.StatusCode == HttpStatusCode.RequestTimeout)
            {
                SetErrorFlow(ErrorFlow.CommunicationErrorFlow);
                ResultOfMessageBox(ShowMessages.ShowMessage(CoreMessage.GetMessage(EMVCore.Common.Resources.CommunicationErrSettlement), CoreMessage.GetMessage(EMVCore.Common.Resources.ErrTitleSettlement)));
                return;
            }

            // Parsed only once a reply arrived. ReceivedResultData shows its own box on a
            // non-normal result code, so nothing more is done here in that case.
            XMLParserEx xmlParser = new XMLParserEx();
            TypeResultData resultData = xmlParser.GetResponseData(response.Contents);

            if (ReceivedResultData(resultData))
            {
                //- Sales completion
                Dictionary<string, string> resultMap = new Dictionary<string, string>();
                // Copies the parsed entries into a string map. Add throws if a key repeats, and
                // the indexers below throw KeyNotFoundException when the processing date or
                // receipt number is missing.
                foreach (System.Collections.DictionaryEntry entry in resultData.ResultData)
                {
                    resultMap.Add(entry.Key.ToString(), entry.Value.ToString());
                }

                TransactionStateArgs st = TransactionState;
                // The signature screen gets the server's processing date and receipt number, plus
                // this transaction's auth mode and state.
                SignViewController signViewController = new SignViewController();
                signViewController.ProcessDay = StringUtility.ConvertToDateTime(resultMap[HttpPawConstant.PROCESSING_DT]);
                signViewController.ReceiptNum = resultMap[HttpPawConstant.RECEIPT_NR];
                signViewController.AuthMode = st.AuthMode;
                signViewController.TransactionState = st;
                signViewController.Execute();
            }
        }

        /// <summary>
        /// Gets a response and processing is done
        /// </summary>
        /// <param name="resultData">Response information</param>
        /// <returns>Processing Result(true:Normal/false:Abnormal)</returns>
        private bool ReceivedResultData(TypeResultData resultData)
        {
            // Branch by response type (Normal: 00 or not)
            string[] retcds = resultData.ResultCd.Split('-');

            // ResultCd is split on '-' and only its second segment is checked, so for "X-Y" only
            // "Y" is compared with DEFAULT_00. A code with no '-' yields one segment, and the
            // index then throws.
            Dictionary<string, string> resultMap = new Dictionary<string, string>();
            foreach (System.Collections.DictionaryEntry entry in resultData.ResultData)
            {
                resultMap.Add(entry.Key.ToString(), entry.Value.ToString());
            }

            // A normal code stores the reply's session id in AppDelegate. Any other code shows the
            // server's error message and, through ErrLogout, returns to the terminal without
            // sending the log.
            if (retcds[1].Equals(HttpPawConstant.DEFAULT_00))
            {
                //- All  00 (Normal)
                AppDelegate.SessionId = resultMap[HttpPawConstant.SESSION_ID];
                return true;
            }
            else
            {
                //- E.g 01 (Login error), 02 (Transaction error), etc.
                SetErrorFlow(ErrorFlow.ErrLogout);
                ResultOfMessageBox(ShowMessages.ShowMessage(resultData.ErrorMessage, CoreMessage.GetMessage(EMVCore.Common.Resources.CommunicationErr)));
                return false;
            }
        }

        /// <summary>
        /// End of cancel processing
        /// </summary>
        private void CancelSucceeded()
        {
            // Same routing as SettlementSucceeded, using the cancel flow and the no-settlement
            // state for the loop. It adds a NoSettlement case that posts a void of the transaction
            // to the server.
            switch (_SwipeOrInsertStateArgs.AfterType)
            {
                case SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.TopMenu:
                    ReleaseTorvovanManager();
                    CallBack.BackToTerminal();
                    break;
                case SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.PreSettlement:
                    ReleaseTorvovanManager();
                    CallBack.RetryPayment();
                    break;
                case SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.SwipeOrInsert:
                    SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes flowType = SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Cancel;
                    FlowState flowState = new SwipeOrInsertCardStatusNoSettlement();
                    SetFlowState(flowState.InitWithDelegate(DidReceiveResult, TorvovanManager, null, InitStateArgs(flowType)));
                    GetFlowState().Execute();
                    break;
                case SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.NoSettlement:
                    // The void post and its follow-up finish before this returns. DidReceiveResult
                    // cleared the flow state, so a non-null state afterwards can only be a log
                    // flow started by a failed post.
                    ExecStartupTransactionEdit();
                    // A log flow started by a failed post owns the manager, or has already
                    // released it.
                    if (GetFlowState() == null && TorvovanManager != null)
                    {
                        ReleaseTorvovanManager();
                    }
                    break;
                default:
                    ReleaseTorvovanManager();
                    CallBack.BackToTerminal();
                    break;
            }
        }

        /// <summary>
        /// Result initialization
        /// </summary>
        /// <param name="flowType">Flow Type</param>
        /// <returns>Initialized the arguments</returns>
        private SwipeOrInsertStateArgs InitStateArgs(SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes flowType)
        {
            // Created once and reused. Every flow gets the same object, so setting FlowType here
            // also changes what earlier holders of it see.
            if (null == _SwipeOrInsertStateArgs)
            {
                _SwipeOrInsertStateArgs = new SwipeOrInsertStateArgs();
            }
            _SwipeOrInsertStateArgs.FlowType = flowType;
            switch (_SwipeOrInsertStateArgs.FlowType)
            {
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement:
                    _SwipeOrInsertStateArgs.TransactionState = TransactionState;
                    break;
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Cancel:
                    // Changes the shared TransactionState object itself, so fallback stays off for
                    // any later settlement flow too.
                    TransactionState.CanFallback = false;
                    _SwipeOrInsertStateArgs.TransactionState = TransactionState;
                    break;
                // The log flow keeps whatever TransactionState the previous flow stored.
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.SendLog:
                    break;
            }
            return _SwipeOrInsertStateArgs;
        }
    }
}
