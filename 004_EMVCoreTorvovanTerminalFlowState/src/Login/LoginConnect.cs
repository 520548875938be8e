/*
 * Connects to a Bluetooth terminal for login and moves on to LoginGetDevice once the device
 * reports that it is connected. The first call to Execute enters WaitResponse in unsolicited mode,
 * starts a one-shot overall timeout, shows a cancellable indicator and tries to open a session.
 * Each failed open arms a one-shot retry timer, which calls Execute again while the timeout is
 * still on. If the timeout expires first, the session is closed and a background alert lets the
 * user run this state again. The Bluetooth selection callback and the cancel dialog pause or
 * resume both timers under a shared lock.
 */
using System;
using System.Timers;
using System.Threading.Tasks;
using System.Windows;

using EMVCore.TorvovanTerminal;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Common;

namespace EMVCore.TorvovanTerminal.FlowState.Login
{
    public class LoginConnect : MPIFlowState
    {
        /// <summary>
        /// Overall one-shot connect limit. It runs from the first Execute until a connection, a
        /// cancel dialog, a failed selection or its own expiry.
        /// </summary>
        private Timer _timerTimeout;
        /// <summary>
        /// One-shot delay before the next OpenSession attempt. It is armed only after an attempt
        /// fails.
        /// </summary>
        private Timer _timerConnect;
        /// <summary>
        /// Set by the Bluetooth selection callback. When it is true, an expired timeout re-runs the
        /// state without asking the user.
        /// </summary>
        private Boolean _isBluetoothConnected;
        // The Bluetooth selection completes on a worker thread while the timers' handlers run on
        // timer threads, and a Timer's Enabled is not safe to change from two threads at once.
        private readonly Object _timerLock = new Object();

        /// <summary>
        /// Because AutoReset is false, every restart of a timer needs an explicit Enabled = true.
        /// Assigning SelectBlueToothCompleted replaces any previous handler, so the latest state
        /// that assigned it receives the selection result.
        /// </summary>
        public LoginConnect()
        {
            _timerTimeout = new Timer();
            _timerTimeout.AutoReset = false;
            _timerTimeout.Elapsed += new ElapsedEventHandler(OnTimedEventTimeout);
            _timerTimeout.Interval = MPIConstant.MPI_TIMEOUT_CONNECT;

            _timerConnect = new Timer();
            _timerConnect.AutoReset = false;
            _timerConnect.Elapsed += new ElapsedEventHandler(OnTimedEventConnect);
            _timerConnect.Interval = MPIConstant.MPI_CONNECT_INTERVAL;

            EAManager.SelectBlueToothCompleted = OnTimedTdTimeout;
        }

        protected Boolean IsBluetoothConnected()
        {
            return _isBluetoothConnected;
        }

        /// <summary>
        /// A successful selection re-enables any idle timer so the wait resumes. A failed selection
        /// stops both timers.
        /// </summary>
        protected void OnTimedTdTimeout(Boolean isConnected)
        {
            SetIsBluetoothConnected(isConnected);

            if (isConnected == true)
            {
                if (!_timerTimeout.Enabled)
                {
                    lock (_timerLock) _timerTimeout.Enabled = true;
                }
                if (!_timerConnect.Enabled)
                {
                    lock (_timerLock) _timerConnect.Enabled = true;
                }
            }
            else
            {
                InvalidateTimerElapsed();
            }
        }

        protected void SetIsBluetoothConnected(Boolean value)
        {
            _isBluetoothConnected = value;
        }

        /// <summary>
        /// OK makes the same state run again with the same Args. Other results keep the existing
        /// NextFlow, and the result is raised as ReceivedResponse either way.
        /// </summary>
        private void ResultWithCancelAlert(MessageBoxResult resultValue)
        {
            FlowStateResult result = Result;
            if (resultValue == MessageBoxResult.OK)
            {
                result.NextFlow = this;
                result.NextArgs = Args;
            }
            Result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        #region MPIFlowState
        /// <summary>
        /// Unsolicited messages other than device-connected leave the state waiting.
        /// </summary>
        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {
            // Unsolicited
            if (!MPIUtil.IsDeviceConnected(response))
            {
                return;
            }
            DidReceiveDeviceConnect();
        }

        /// <summary>
        /// This also runs as the retry from OnTimedEventConnect. Because of the State check, only
        /// the first call changes the response mode and starts the overall timeout.
        /// </summary>
        public override void Execute()
        {
            // A pending or confirmed cancel stops retries from reopening the session.
            if (CancelStatus != FlowStateCancelStatus.NONE)
            {
                return;
            }

            if (!TorvovanManager.SelectPriorityDevice(true))
            {
                String tempName = TorvovanManager.PriorityDeviceIdentify;
            }

            if (State == FlowStateResult.RequestState.None)
            {
                TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Unsolicited;
                State = FlowStateResult.RequestState.WaitResponse;
                lock (_timerLock) _timerTimeout.Enabled = true;
            }

            // The indicator is reshown on each attempt, with CancelProcessingDevice as its cancel
            // action.
            CallBack.ShowIndicator(CoreMessage.GetMessage("MsgShowDeviceConnect"), CancelProcessingDevice);

            // A successful open leaves the timeout running until the device-connected notification
            // arrives.
            if (!TorvovanManager.OpenSession())
            {
                lock (_timerLock) _timerConnect.Enabled = true;
            }
        }

        /// <summary>
        /// A busy Bluetooth worker makes this expiry a no-op. The one-shot timer then stays off
        /// until OnTimedTdTimeout enables it again.
        /// </summary>
        protected void OnTimedEventTimeout(Object source, ElapsedEventArgs e)
        {
            if (EAManager.WokerBluetooth.IsBusy == true)
            {
                return;
            }

            InvalidateTimerElapsed();
            // If the state has already moved past WaitResponse, this method only stops the timers.
            if (State != FlowStateResult.RequestState.WaitResponse)
            {
                return;
            }

            TorvovanManager.CloseSession();
            CallBack.CloseIndicator();
            // The scan-timeout alert is shown from a separate task rather than from the timer
            // thread.
            Task.Factory.StartNew(OnTimedEventTimeoutAlert);
        }

        protected void OnTimedEventConnect(Object source, ElapsedEventArgs e)
        {
            if (EAManager.WokerBluetooth.IsBusy == true)
            {
                return;
            }

            // Only the timer that raised the event is disabled. A retry happens only while the
            // overall timeout is still enabled.
            lock (_timerLock) ((Timer)source).Enabled = false;
            if (!_timerTimeout.Enabled)
            {
                return;
            }
            Execute();
        }

        // unsolicited - connect
        private void DidReceiveDeviceConnect()
        {
            // Everything that could fire later is stopped before the cancel check. A pending
            // cancel dialog is waited on, and a confirmed cancel discards the connection result.
            InvalidateTimerElapsed();
            CancelTimeout();
            if (CancelStatus == FlowStateCancelStatus.WAIT) CancelStatusWait();
            if (CancelStatus == FlowStateCancelStatus.CANCEL) return;

            FlowStateResult result = Result;
            // The connection hands over to LoginGetDevice with the same Args object.
            result.NextFlow = new LoginGetDevice();
            result.Continuation = true;
            result.NextArgs = Args;

            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        /// <summary>
        /// Before the prompt, this closes the indicator and halts both timers and the base timeout.
        /// OK sets CANCEL and closes the session so Execute will not reopen it. Any other answer
        /// returns to NONE and re-enables both timers, which starts the full timeout interval
        /// again.
        /// </summary>
        private void CancelProcessingDevice()
        {
            CallBack.CloseIndicator();
            CancelStatus = FlowStateCancelStatus.WAIT;
            InvalidateTimerElapsed();
            CancelTimeout();

            MessageBoxResult resultValue = ShowMessages.ShowMessage(
                CoreMessage.GetMessage("MsgAsk"), 
                CoreMessage.GetMessage("MsgAskDeviceCancel"), 
                MessageBoxButton.OKCancel);
            if (resultValue == MessageBoxResult.OK)
            {
                CancelStatus = FlowStateCancelStatus.CANCEL;
                TorvovanManager.CloseSession();
                return;
            }

            CancelStatus = FlowStateCancelStatus.NONE;
            lock (_timerLock) _timerTimeout.Enabled = true;
            lock (_timerLock) _timerConnect.Enabled = true;
        }

        void InvalidateTimerElapsed()
        {
            lock (_timerLock) _timerTimeout.Enabled = false;
            lock (_timerLock) _timerConnect.Enabled = false;
        }

        /// <summary>
        /// A known Bluetooth connection skips the prompt and retries. Otherwise the answer to the
        /// scan-timeout dialog decides whether the state re-runs.
        /// </summary>
        private void OnTimedEventTimeoutAlert()
        {
            if (IsBluetoothConnected())
            {
                ResultWithCancelAlert(MessageBoxResult.OK);
                return;
            }

            ResultWithCancelAlert(ShowMessages.ShowMessage(
                CoreMessage.GetMessage("MsgHintBluetoothScanTimeout"),
                CoreMessage.GetMessage("MsgTitleBluetoothScanTimeout"),
                MessageBoxButton.OKCancel, MessageBoxImage.Exclamation));
        }
        #endregion
    }
}
