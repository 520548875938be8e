/*
 * Waits for a Bluetooth terminal to connect and then hands control to AuthTerminalGetDevice with
 * the same Args. On its first call, Execute switches to unsolicited responses, enters
 * WaitResponse, starts a one-shot overall timeout, shows a cancellable indicator and tries to open
 * a session. Each failed open arms a one-shot connect timer, which calls Execute again only while
 * the timeout is still enabled. If the timeout expires while still waiting, the session is closed
 * and an alert on a background task offers to run this same state again. The Bluetooth selection
 * callback and the cancel dialog turn both timers on or off under a shared lock.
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
    public class AuthTerminalConnect : MPIFlowState
    {
        /// <summary>
        /// One-shot limit on the whole connect wait. It starts with the first Execute and is
        /// stopped by a connection, a cancel dialog, a failed Bluetooth selection or its own
        /// expiry.
        /// </summary>
        private Timer _timerTimeout;
        /// <summary>
        /// One-shot retry delay. It is armed after a failed OpenSession, and when it fires it
        /// re-runs Execute only if the timeout is still on.
        /// </summary>
        private Timer _timerConnect;
        /// <summary>
        /// Last result reported by the Bluetooth selection callback. When it is true, an expired
        /// timeout retries this state without prompting the user.
        /// </summary>
        private Boolean _isBluetoothConnected;
        // The Bluetooth selection completes on a worker thread while the timers' handlers run on
        // timer threads, and a Timer's Enabled is not safe to change from two threads at once.
        private readonly Object _timerLock = new Object();

        /// <summary>
        /// Both timers have AutoReset false, so each fires once and must be re-enabled explicitly.
        /// The assignment to SelectBlueToothCompleted replaces any earlier handler, so the
        /// selection result goes to the most recently constructed state that assigned it.
        /// </summary>
        public AuthTerminalConnect()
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

        protected void SetIsBluetoothConnected(Boolean value)
        {
            _isBluetoothConnected = value;
        }

        /// <summary>
        /// On a successful selection, any idle timer is restarted so the timeout and the retry loop
        /// resume. On a failed selection, both timers are stopped so neither fires.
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

        /// <summary>
        /// An OK result re-runs this same state with the same Args, and any other result leaves
        /// NextFlow as Result already holds it. In both cases the result continues and is raised as
        /// ReceivedResponse.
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
        /// Only a device-connected notification is acted on. Any other unsolicited response is
        /// ignored and the wait goes on.
        /// </summary>
        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {
            // Unsolicited
            if (MPIUtil.IsDeviceConnected(response))
            {
                DidReceiveDeviceConnect();
                return;
            }
        }

        /// <summary>
        /// OnTimedEventConnect also calls this on every retry. The State check ensures that only
        /// the first call switches the response mode, enters WaitResponse and starts the timeout,
        /// so a retry does not restart the overall limit.
        /// </summary>
        public override void Execute()
        {
            // A pending or confirmed cancel keeps a retry from reopening the session.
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

            // The indicator is shown again on every call, with CancelProcessingDevice as the
            // user's cancel action.
            CallBack.ShowIndicator(CoreMessage.GetMessage("MsgShowDeviceConnect"), CancelProcessingDevice);

            // After a successful open, the state waits for the device-connected notification while
            // the timeout keeps running.
            if (!TorvovanManager.OpenSession())
            {
                lock (_timerLock) _timerConnect.Enabled = true;
            }
        }

        /// <summary>
        /// While the Bluetooth worker is busy, the expiry is ignored. Because the timer is
        /// one-shot, it then stays off until OnTimedTdTimeout enables it again.
        /// </summary>
        protected void OnTimedEventTimeout(Object source, ElapsedEventArgs e)
        {
            if (EAManager.WokerBluetooth.IsBusy == true)
            {
                return;
            }

            InvalidateTimerElapsed();
            // A state that has already left WaitResponse only has its timers stopped here.
            if (State != FlowStateResult.RequestState.WaitResponse)
            {
                return;
            }

            TorvovanManager.CloseSession();
            CallBack.CloseIndicator();
            // The alert runs on a separate task rather than on the timer thread.
            Task.Factory.StartNew(OnTimedEventTimeoutAlert);
        }

        protected void OnTimedEventConnect(Object source, ElapsedEventArgs e)
        {
            if (EAManager.WokerBluetooth.IsBusy == true)
            {
                return;
            }

            // Disables whichever timer raised the event. Once the overall timeout has expired or
            // been stopped, no further retries happen.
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
            // Both timers and the base timeout are stopped before the cancel check, so nothing
            // fires afterwards. A pending cancel dialog is waited on, and a confirmed cancel drops
            // this result.
            InvalidateTimerElapsed();
            CancelTimeout();
            if (CancelStatus == FlowStateCancelStatus.WAIT) CancelStatusWait();
            if (CancelStatus == FlowStateCancelStatus.CANCEL) return;

            FlowStateResult result = Result;
            result.NextFlow = new AuthTerminalGetDevice();
            result.Continuation = true;
            result.NextArgs = Args;

            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        /// <summary>
        /// Both timers are paused while the user decides. OK sets CANCEL and closes the session, so
        /// Execute will not reopen it. Any other answer returns to NONE and re-enables both timers,
        /// which starts the full timeout interval again.
        /// </summary>
        private void CancelProcessingDevice()
        {
            CancelStatus = FlowStateCancelStatus.WAIT;
            InvalidateTimerElapsed();
            
            CallBack.CloseIndicator();

            MessageBoxResult resultValue = ShowMessages.ShowMessage(
                CoreMessage.GetMessage("MsgAsk"), 
                CoreMessage.GetMessage("MsgAskTerminalCancel"), 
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
            lock (_timerLock) _timerConnect.Enabled = false;
            lock (_timerLock) _timerTimeout.Enabled = false;
        }

        /// <summary>
        /// When Bluetooth is already connected, the retry is taken with no prompt. Otherwise the
        /// answer to the scan-timeout dialog decides.
        /// </summary>
        private void OnTimedEventTimeoutAlert()
        {
            if (IsBluetoothConnected())
            {
                ResultWithCancelAlert(MessageBoxResult.OK);
                return;
            }

            ResultWithCancelAlert(
                ShowMessages.ShowMessage(
                CoreMessage.GetMessage("MsgHintBluetoothScanTimeout"),
                CoreMessage.GetMessage("MsgTitleBluetoothScanTimeout"), 
                MessageBoxButton.OKCancel, 
                MessageBoxImage.Exclamation));
        }
        #endregion
    }
}
