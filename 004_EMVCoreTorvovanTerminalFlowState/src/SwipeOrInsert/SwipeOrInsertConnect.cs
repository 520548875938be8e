using System;
using System.Linq;
using System.Windows;
using System.Threading.Tasks;
using System.Timers;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.AssemblyClass;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert
{
    using RequestState = FlowStateResult.RequestState;

    /// <summary>
    /// Waits for the card reader to connect, retrying at a fixed interval until an overall timeout,
    /// then hands off to the next step chosen by the flow type.
    /// </summary>
    public class SwipeOrInsertConnect : MPIFlowState
    {
        private SwipeOrInsertStateArgs _args;
        private Timer timerTimeout;
        private Timer timerConnectInterval;

        public SwipeOrInsertConnect()
        {
            // One-shot timer for the whole connect attempt; when it fires while still waiting, the
            // session is closed and the user is asked whether to retry.
            timerTimeout = new Timer();
            timerTimeout.AutoReset = false;
            timerTimeout.Elapsed += OnTimeout;
            timerTimeout.Interval = MPIConstant.MPI_TIMEOUT_CONNECT;

            // One-shot retry timer; each tick re-runs Execute only while the overall timeout is
            // still running, so retries stop once it has fired or been cancelled.
            timerConnectInterval = new Timer();
            timerConnectInterval.AutoReset = false;
            timerConnectInterval.Elapsed += timerConnectInterval_Elapsed;
            timerConnectInterval.Interval = MPIConstant.MPI_CONNECT_INTERVAL;
        }

        // MPI Flow
        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {
            // A connect notification from the reader may arrive after a failed OpenSession call;
            // it moves straight on to the next step.
            if (MPIUtil.IsDeviceConnected(response))
                OpenSession();
        }

        private void HandleOnSuccess(MessageBoxResult resultMessageBox = MessageBoxResult.OK)
        {
            CallBack.CloseIndicator();
            // Clears the expected response type so later messages from the reader are no longer
            // handled as replies to this step.
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.None;
            State = RequestState.ReceivedResponse;
            // Cancel ends the flow as handled; OK makes this same state the next flow, so the
            // connect attempt runs again with the same arguments.
            if (resultMessageBox == MessageBoxResult.Cancel)
            {
                Result.Treated = true;
            }
            else
            {
                Result.NextFlow = this;
                Result.Continuation = true;
            }
            Result.NextArgs = Args;
            RaiseResult();
        }

        public override void Execute()
        {
            // Gives the link time to settle before checking the connection, since this may run
            // again right after a session was closed.
            System.Threading.Thread.Sleep(500);
            TorvovanManager.SetUnSolicitedResponseDidReceive(UnSolicitedResponseDidReceive);

            _args = (SwipeOrInsertStateArgs)Args;
            if (TorvovanManager.IsConnected() == true)//device has connected
            {
                OpenSession();
                return;
            }

            CallBack.ShowIndicator(CoreMessage.GetMessage("STR_SEARCHING_DEVICE"), false);
            var _transactionState = _args.TransactionState; ;
            // A terminal already recorded on the transaction takes priority over the one the
            // manager remembers.
            if (_transactionState.TerminalIdentify != null)
                TorvovanManager.PriorityDeviceIdentify = _transactionState.TerminalIdentify;
            
            // With no known terminal there is nothing to connect to, so the flow reports a
            // disconnect instead of searching.
            if (TorvovanManager.PriorityDeviceIdentify == null) {
                _transactionState.TerminalIdentify = null;
                RaiseResultWithLastState(RequestState.Disconnect);
                return;
            }
            // Only the first pass arms the timeout and sets the state; retries from the interval
            // timer keep the original deadline.
            if (State == RequestState.None)
            {
                _transactionState.TerminalIdentify = TorvovanManager.PriorityDeviceIdentify;
                TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Unsolicited;
                State = RequestState.WaitResponse;
                timerTimeout.Enabled = true; ;
            }

            // If the session cannot open now, retry after the interval; a later unsolicited
            // connect notification can also complete the step.
            if (TorvovanManager.OpenSession() == false)
            {
                this.timerConnectInterval.Enabled = true;
            }
        }

        // timer timeout
        private void OnTimeout(Object source, ElapsedEventArgs e)
        {
            // While the Bluetooth worker is busy the timeout is put off: with AutoReset off the
            // timer is armed again.
            if (EAManager.WokerBluetooth.IsBusy == true)
            {
                (source as Timer).Enabled = true;
                return;
            }

            HandleTimer();
            // If a connection arrived first the state has already moved on, and the timeout must
            // not close the new session.
            if (State != RequestState.WaitResponse) return;
            TorvovanManager.CloseSession();
            CallBack.CloseIndicator();
            // Runs on a worker task so the timer thread is not held by the message box while it
            // waits for the user.
            Task.Factory.StartNew(HandleOnTimeoutWindow);
        }

        private void timerConnectInterval_Elapsed(Object source, ElapsedEventArgs e)
        {
            if (EAManager.WokerBluetooth.IsBusy == true) return;

            (source as Timer).Enabled = false;

            // The overall timeout is off once it has fired or a connection succeeded, so no
            // further attempt is made.
            if (this.timerTimeout.Enabled == false) return;
            Execute();
        }

        private void OpenSession()
        {
            CallBack.CloseIndicator();
            // Both timers stop before moving on so a late tick cannot call Execute or close the
            // session after the handoff.
            HandleTimer();
            CancelTimeout();
            var result = Result;
            // A flow type outside these three leaves NextFlow as it was.
            switch (_args.FlowType)
            {
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement:
                    result.NextFlow = new SwipeOrInsertCardStatus();
                    break;
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Cancel:
                    result.NextFlow = new SwipeOrInsertCardStatusNoSettlement();
                    break;
                case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.SendLog:
                    result.NextFlow = new SwipeOrInsertSendLog();
                    break;
            }
            result.NextArgs = Args;
            result.Continuation = true;
            RaiseResultWithLastState(RequestState.ReceivedResponse);
        }

        private void HandleTimeout()
        {
            HandleTimer();
            CallBack.CloseIndicator();
            this.TorvovanManager.CloseSession();
            HandleOnSuccess(MessageBoxResult.OK);
        }

        private void HandleTimer()
        {
            timerTimeout.Enabled = false;
            timerConnectInterval.Enabled = false;
        }

        private void HandleOnTimeoutWindow()
        {
            HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_SEARCHING_DEVICE_FAIL"), CoreMessage.GetMessage("STR_ERROR"), MessageBoxButton.OKCancel, MessageBoxImage.Error));
        }
    }
    /// <summary>
    /// Next state for a settlement flow after a decline or service code; it adds no behaviour of
    /// its own here.
    /// </summary>
    public class SwipeOrInsertOfflineDecline : MPIFlowState { }
    /// <summary>
    /// Runs the shared send-log steps as a nested sub-flow and reports a single result back to the
    /// outer flow.
    /// </summary>
    public class SwipeOrInsertSendLog: EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogSendMPI
    {
        private EMVCore.TorvovanTerminal.FlowState.FlowState currentFlow;
        private EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogStateArgs ownArgs;
        public SwipeOrInsertSendLog() { }

        public EMVCore.TorvovanTerminal.FlowState.FlowState CurrentFlow
        {
            get { return currentFlow; }
            set { currentFlow = value; }
        }

        public EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogStateArgs OwnArgs
        {
            get { return ownArgs; }
            set { ownArgs = value; }
        }

        public override void Execute()
        {
            OwnArgs = new EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogStateArgs();
            EMVCore.TorvovanTerminal.FlowState.FlowState _flow = null;
            // Skips the connect step when the reader is already connected.
            if (TorvovanManager.IsConnected() == true)
                _flow = new EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogGetDevice();
            else
                _flow = new EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogConnect();

            var _transactionState = ((SwipeOrInsertStateArgs)Args).TransactionState;
            OwnArgs.TerminalSerial = _transactionState.TerminalSerial;
            OwnArgs.TerminalIdentify = _transactionState.TerminalIdentify;

            CurrentFlow = _flow;
            CurrentFlow.InitWithDelegate(DidReceivedResult, TorvovanManager, null, OwnArgs);
            CurrentFlow.Execute();
        }

        /// <summary>
        /// Callback for each step of the sub-flow; it chains to the next step until the sub-flow
        /// stops or finishes.
        /// </summary>
        void DidReceivedResult(FlowState flowState,FlowStateResult sendLogResult)
        {
            CurrentFlow = null;
            // A step that stops the sub-flow ends this state with that step's last state.
            if (sendLogResult.IsContinuation == false)
                RaiseResultWithLastState(sendLogResult.LastState);
            else if (sendLogResult.NextFlow == null)
            {
                // Only the end of the sending step counts as success; any other step ending
                // without a next flow passes its own state on.
                if (flowState is EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogSendMPI ||
                    flowState is EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogSend)
                {
                    HandleOnSuccess();
                    RaiseResultWithLastState(RequestState.ReceivedResponse);
                }
                else
                    RaiseResultWithLastState(sendLogResult.LastState);
            }
            else
            {
                CurrentFlow = sendLogResult.NextFlow;
                // The previous step's class name goes to the next step so it knows where it was
                // called from.
                CurrentFlow.InitWithDelegate(DidReceivedResult, TorvovanManager, flowState.ClassName(), sendLogResult.NextArgs);
                CurrentFlow.Execute();
            }
        }

        private void HandleOnSuccess()
        {
            var result = Result;
            result.NextArgs = Args;
            result.Continuation = true;
        }
    }
    /// <summary>
    /// Sends the start-transaction command and routes approval, decline, fallback and error replies
    /// to the following step.
    /// </summary>
    public class SwipeOrInsertStartTransaction : MPIFlowState
    {
        /// <summary>
        /// Records which reply was received, so the user's choice in the following message box can
        /// be routed.
        /// </summary>
        enum HandleForResponse : uint
        {
            None,
            Service_Code,
            Forward_Network_Error,
            Suspicious_Card,
            Transaction_Decline,
            Forward_Fallback,
            Forward_Invalid_Card,
            Contactless_Success,
            Refund_Too_Old,
            Fallback
        }
        /// <summary>
        /// Keeps the first decline reason while the follow-up service-code prompt is showing, so
        /// Cancel can go back to it.
        /// </summary>
        private HandleForResponse resultHandle;
        private HandleForResponse resultHandleReceived;
        private SwipeOrInsertStateArgs _args;

        public SwipeOrInsertStartTransaction() { }
        void StateArgs(SwipeOrInsertStateArgs args)
        {
            _args = args;
        }
        SwipeOrInsertStateArgs StateArgs()
        {
            return _args;
        }
        // MPI Flow
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            if (response.IsSuccess() == true)
            {
                // A success reply with no TLV data is ignored; the step keeps waiting for the full
                // reply.
                if (response.Tlv.Keys.Count == 0) return;
                CallBack.CloseIndicator();
                var _transactionState = StateArgs().TransactionState;

                var _sred = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.SRED_Data);
                var _sredKsn = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.SRED_KSN);
                // A missing tag becomes a null value, which is still written as an empty tagged
                // item so the layout stays fixed.
                var _trackCiptherData = (_sred == null ? null : _sred.RawData);
                var _ksn = (_sredKsn == null ? null : _sredKsn.RawData);
                _trackCiptherData = BinaryUtil.SerializeWithTag((uint)TLVTag.SRED_Data, _trackCiptherData);
                _ksn = BinaryUtil.SerializeWithTag((uint)TLVTag.SRED_KSN, _ksn);
                var _tlvTrackCipther = _trackCiptherData;
                // eTrack2 holds two tagged items back to back: the encrypted track data, then its
                // key serial number.
                Array.Resize(ref _tlvTrackCipther, _tlvTrackCipther.Length + _ksn.Length);
                _ksn.CopyTo(_tlvTrackCipther, _tlvTrackCipther.Length - _ksn.Length);
                _transactionState.eTrack2 = _tlvTrackCipther;

                var _cardHolderName = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Cardholder_Name);
                _transactionState.HolderName = (_cardHolderName == null ? null : _cardHolderName.Data);

                // The first TLV key gives the reply template: 0xE2 continues to PIN entry and 0xE5
                // is a decline; any other value does nothing.
                var tlv = BinaryUtil.ByteWithHexString(response.Tlv.First().Key);
                _transactionState.StartTransaction = response.Body;
                switch (tlv)
                {
                    case 0xE2:
                        HandleOnSuccess(response);
                        break;
                    case 0xE5:
                        HandleDecline(response);
                        break;
                }
            }
            else
            {
                var sw = BinaryUtil.IntWithHexString(response.SW());
                switch (sw)
                {
                    // With fallback allowed the session is closed and connecting starts again in
                    // insert mode; otherwise the card is refused.
                    case 0x9F28:
                        if (StateArgs().TransactionState.CanFallback == true)
                        {
                            StateArgs().TransactionState.IsFallback = true;
                            StateArgs().TransactionState.CardInputMode = "1492804364";
                            StateArgs().TransactionState.ShowFallbackMsg = true;
                            TorvovanManager.CloseSession();
                            var result = Result;
                            result.NextFlow = new SwipeOrInsertConnect();
                            result.NextArgs = Args;
                            result.Continuation = true;
                            RaiseResultWithLastState(RequestState.ReceivedResponse);
                        }
                        else
                        {
                            var _message = string.Empty;
                            if (StateArgs().FlowType == SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement)
                            {
                                _message = CoreMessage.GetMessage("STR_INVAIL_CARD");
                            }
                            else {
                                _message = CoreMessage.GetMessage("STR_CARD_INVALID");
                            }
                            resultHandleReceived = HandleForResponse.Forward_Fallback;
                            HandleOnSuccess(ShowMessages.ShowMessage(_message, CoreMessage.GetMessage("STR_ERROR")));
                        }
                        break;
                    default:
                        resultHandleReceived = HandleForResponse.Forward_Fallback;
                        HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_INVAIL_CARD"), CoreMessage.GetMessage("STR_ERROR")));
                        break;
                }
            }
        }

        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {
            var _tagStatusCode = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Status_Code);
            var _statusCode = _tagStatusCode == null ? null : _tagStatusCode.RawData;
            // Only status 3 carries a transaction result; 10 and 11 mean an invalid card, and
            // every other value is treated as a fallback error.
            switch (BinaryUtil.ByteWithBytes(_statusCode))
            {
                case 3:
                    HandleTransactionResult(response);
                    break;
                case 10:
                case 11:
                    resultHandleReceived = HandleForResponse.Forward_Invalid_Card;
                    HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_STATUS_CODE_10"), CoreMessage.GetMessage("STR_ERROR")));
                    break;
                default:
                    resultHandleReceived = HandleForResponse.Forward_Fallback;
                    HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_INVAIL_CARD"), CoreMessage.GetMessage("STR_ERROR")));
                    break;
            }

        }

        public override void Execute()
        {
            // Set before the request so replies are taken as solicited; StartTransaction then
            // changes it again just before writing.
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            StateArgs((SwipeOrInsertStateArgs)Args);
            StartTransaction();
        }

        // Data
        private void StartTransaction()
        {
            var _transactionState = StateArgs().TransactionState;
            // Clears data from any earlier attempt, such as a fallback retry, before the command
            // is built.
            _transactionState.ClearTransaction();
            byte[] body = null;
            byte[] item = null;
            string dateTime = EMVCore.TorvovanTerminal.Others.Utility.StringUtility.GetDateStringFrom(_transactionState.DateDiff, MPIConstant.yyMMddHHmmssFormat);
            // A zero amount is sent as 1, so the command always carries a non-zero amount.
            if (_transactionState.Amount == 0)
                _transactionState.Amount = 1;
            // The decimal digits of the amount are read as hex, giving BCD: an amount of 1500
            // becomes bytes 0x15 0x00.
            item = BinaryUtil.SerializeWithTag(0x9F02u,
                                            BinaryUtil.BytesWithHexString(_transactionState.Amount.ToString(CultureCode.InvariantCulture)));
            body = item;
            // From a yyMMddHHmmss string such as "250314093015", characters 2 to 7 give the date
            // "250314" and 8 to 13 the time "093015", both in BCD.
            item = BinaryUtil.SerializeWithTag(0x9Au,
                                            BinaryUtil.BytesWithHexString(dateTime.Substring(2, 6)));
            // Each item is appended to the end of the buffer, so the tags go out in the order they
            // are built.
            Array.Resize(ref body, body.Length + item.Length);
            item.CopyTo(body, body.Length - item.Length);
            item = BinaryUtil.SerializeWithTag(0x9F21u, BinaryUtil.BytesWithHexString(dateTime.Substring(8, 6)));
            Array.Resize(ref body, body.Length + item.Length);
            item.CopyTo(body, body.Length - item.Length);
            item = BinaryUtil.SerializeWithTag(0x9Cu, BinaryUtil.BytesWithHexString(MPIConstant.online_mode));
            Array.Resize(ref body, body.Length + item.Length);
            item.CopyTo(body, body.Length - item.Length);
            item = BinaryUtil.SerializeWithTag(0xDFA203u, BinaryUtil.BytesWithHexString(MPIConstant.no_tip_amount));
            Array.Resize(ref body, body.Length + item.Length);
            item.CopyTo(body, body.Length - item.Length);
            item = BinaryUtil.SerializeWithTag(0x5F36u, BinaryUtil.BytesWithHexString(MPIConstant.online_mode));
            Array.Resize(ref body, body.Length + item.Length);
            item.CopyTo(body, body.Length - item.Length);
            item = BinaryUtil.SerializeWithTag(0xDFA204u, BinaryUtil.BytesWithHexString(MPIConstant.no_tip_amount));
            Array.Resize(ref body, body.Length + item.Length);
            item.CopyTo(body, body.Length - item.Length);
            // All the items are wrapped in a single 0xE0 template as the command body.
            body = BinaryUtil.SerializeWithTag((uint)TLVTag.Command_Data, body);
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;
            State = RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.StartTransaction, null, null, body));
            // The timeout is set after the write so it only counts time spent waiting for the
            // reply.
            SetTimeout(MPIConstant.MPI_TIMEOUT_START_TRANSACTION);
        }
        private void HandleOnSuccess(ResponseData response)
        {
            CancelTimeout();
            var result = Result;
            result.NextFlow = AssemblyInfo.CreateInstance(this.GetAssemblyParameters(nameof(SwipeOrInsertInputPW)));
            result.NextArgs = Args;
            result.Continuation = true;
            RaiseResultWithLastState(RequestState.ReceivedResponse);
        }
        private void HandleDecline(ResponseData response)
        {
            CancelTimeout();
            State = RequestState.ReceivedResponse;
            var _terminalVerificationResult = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Terminal_Verification_Results);
            var _tvr = _terminalVerificationResult == null ? null : _terminalVerificationResult.RawData;
            // Checks bit 0x40 of byte 1 of the TVR first, then bit 0x20 of byte 2; any other
            // decline is reported as a network failure.
            if ((BinaryUtil.ByteWithBytes(_tvr, 1) & 64) == 64)
            {
                resultHandleReceived = HandleForResponse.Suspicious_Card;
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, MPIConstant.SuspiciousCard));
                HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_REASON_SUSPICIOUS_CARD"), CoreMessage.GetMessage("STR_ERROR")));
            }
            else if ((BinaryUtil.ByteWithBytes(_tvr, 2) & 32) == 32)
            {
                resultHandleReceived = HandleForResponse.Transaction_Decline;
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, MPIConstant.TransactionDecline));
                HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_REASON_TRANSACTION_DECLINE"), CoreMessage.GetMessage("STR_ERROR")));
            }
            else
            {
                resultHandleReceived = HandleForResponse.Forward_Network_Error;

                HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_REASON_NETWORK_FAIL"), CoreMessage.GetMessage("STR_ERROR")));
            }
        }
        private void HandleTransactionResult(ResponseData response)
        {
            if (response.IsSuccess() == true)
            {
                resultHandleReceived = HandleForResponse.Contactless_Success;
                HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_CONTACTLESS_SUCCESSFUL"), CoreMessage.GetMessage("STR_ERROR"), MessageBoxButton.OK, MessageBoxImage.Information));
                return;
            }

            var sw = BinaryUtil.IntWithHexString(response.SW());
            switch (sw)
            {
                case 0x9F25:
                    resultHandleReceived = HandleForResponse.Refund_Too_Old;
                    HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_ORIGINAL_REFUND_TOO_OLD"), CoreMessage.GetMessage("STR_ERROR")));
                    break;
                case 0x9F28:
                    if (StateArgs().TransactionState.CanFallback == true)
                    {
                        StateArgs().TransactionState.IsFallback = true;
                        StateArgs().TransactionState.ShowFallbackMsg = true;
                        TorvovanManager.CloseSession();
                        var result = Result;
                        result.NextFlow = new SwipeOrInsertConnect();
                        result.NextArgs = Args;
                        result.Continuation = true;
                        RaiseResultWithLastState(RequestState.ReceivedResponse);
                    }
                    else
                    {
                        resultHandleReceived = HandleForResponse.Fallback;
                        HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_FORWARD_NETWORK_ERROR"), CoreMessage.GetMessage("STR_ERROR")));
                    }
                    break;
                default:
                    resultHandleReceived = HandleForResponse.Fallback;
                    HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_FORWARD_NETWORK_ERROR"), CoreMessage.GetMessage("STR_ERROR")));
                    break;
            }
        }
        /// <summary>
        /// Routes the user's answer to a message box according to resultHandleReceived; it may call
        /// itself again with a new prompt.
        /// </summary>
        private void HandleOnSuccess(MessageBoxResult messageBoxResult)
        {
            // Once the flow is cancelled, a late message box answer must not start a next step.
            if (State == RequestState.Cancel) return;
            switch (resultHandleReceived)
            {
                case HandleForResponse.Forward_Network_Error:
                case HandleForResponse.Suspicious_Card:
                    resultHandle = resultHandleReceived;
                    // Cancel on the decline prompt leads to a service-code prompt; OK moves on to
                    // the pre-settlement step.
                    if (messageBoxResult == MessageBoxResult.Cancel)
                    {
                        resultHandleReceived = HandleForResponse.Service_Code;
                        string _message = string.Empty;
                        switch (StateArgs().FlowType)
                        {
                            case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement:
                                _message = CoreMessage.GetMessage("STR_INSERT_CARD_IN_TO_DEVICE");
                                break;
                            case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Cancel:
                                _message = CoreMessage.GetMessage("STR_VOID_INSERT_CARD_IN_TO_DEVICE");
                                break;
                            default:
                                _message = CoreMessage.GetMessage("STR_INSERT_CARD_IN_TO_DEVICE");
                                break;
                        }
                        HandleOnSuccess(ShowMessages.ShowMessage(_message, CoreMessage.GetMessage("STR_ERROR"), MessageBoxButton.OKCancel, MessageBoxImage.Question));
                    }
                    else
                    {
                        StateArgs().AfterType = SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.PreSettlement;
                        var result = Result;
                        if (StateArgs().FlowType == SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement)
                            result.NextFlow = new SwipeOrInsertOfflineDecline();
                        else
                            result.NextFlow = new SwipeOrInsertSendLog();
                        result.NextArgs = Args;
                        result.Continuation = true;
                        RaiseResultWithLastState(RequestState.ReceivedResponse);
                    }
                    break;
                case HandleForResponse.Service_Code:
                    if (messageBoxResult == MessageBoxResult.Cancel)
                    {
                        // Cancel on the service-code prompt brings back the saved decline prompt,
                        // so the user can move between the two until they press OK.
                        resultHandleReceived = resultHandle;
                        switch (resultHandleReceived)
                        {
                            case HandleForResponse.Suspicious_Card:
                                HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_REASON_SUSPICIOUS_CARD"), CoreMessage.GetMessage("STR_ERROR"), MessageBoxButton.OKCancel, MessageBoxImage.Question));
                                break;
                            case HandleForResponse.Forward_Network_Error:
                                HandleOnSuccess(ShowMessages.ShowMessage(CoreMessage.GetMessage("STR_REASON_NETWORK_FAIL"), CoreMessage.GetMessage("STR_ERROR"), MessageBoxButton.OKCancel, MessageBoxImage.Question));
                                break;
                            default:
                                break;
                        }
                    }
                    else
                    {
                        StateArgs().AfterType = SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.TopMenu;
                        var result = Result;
                        if (StateArgs().FlowType == SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement)
                            result.NextFlow = new SwipeOrInsertOfflineDecline();
                        else
                            result.NextFlow = new SwipeOrInsertSendLog();
                        result.NextArgs = Args;
                        result.Continuation = true;
                        RaiseResultWithLastState(RequestState.ReceivedResponse);
                    }
                    break;
                case HandleForResponse.Transaction_Decline:
                case HandleForResponse.Forward_Fallback:
                case HandleForResponse.Forward_Invalid_Card:
                    StateArgs().AfterType = SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.TopMenu;
                    var abortResult = Result;
                    // These errors abort the transaction and ask for logs to be sent; the result
                    // is marked as handled with an Error state.
                    StateArgs().SendLog = true;
                    if (StateArgs().FlowType == SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement)
                        abortResult.NextFlow = new SwipeOrInsertAbortTransaction();
                    else
                        abortResult.NextFlow = new SwipeOrInsertAbortTransactionNoSettlement();
                    abortResult.NextArgs = Args;
                    abortResult.Treated = true;
                    abortResult.Continuation = true;
                    RaiseResultWithLastState(RequestState.Error);
                    break;
                case HandleForResponse.Fallback:
                    this.TorvovanManager.CloseSession();
                    var fallbackResult = Result;
                    fallbackResult.NextFlow = new SwipeOrInsertConnect();
                    fallbackResult.NextArgs = Args;
                    fallbackResult.Continuation = true;
                    RaiseResultWithLastState(RequestState.ReceivedResponse);
                    break;
                default:
                    // An unmatched reason leaves the step waiting for another reply from the
                    // reader.
                    State = RequestState.WaitResponse;
                    break;
            }
        }
        private void HandleConnectFail()
        {
            CallBack.CloseIndicator();
            this.TorvovanManager.CloseSession();
            HandleOnSuccess(MessageBoxResult.OK);
        }
    }
}
