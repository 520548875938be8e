/*
 * Connects to the terminal for the log-sending flow and retries until a device reports itself
 * connected or the overall connect time runs out. If already connected, Execute moves straight on.
 * Otherwise it picks the preferred device, starts the overall timer on the first pass and opens a
 * session, arming a short retry timer if that fails. A connection event, or an existing
 * connection, leads to SendLogGetDevice, while a timeout or a user cancel ends with a Cancel
 * result.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System;
using System.Threading;
using System.Windows;

namespace EMVCore.TorvovanTerminal.FlowState.Common.SendLog
{
    public class SendLogConnect : SendLogSendMPI
    {
        /// <summary>
        /// One-shot overall limit of MPI_TIMEOUT_CONNECT whose Elapsed handler is
        /// IntervalTimerMethod. Its Enabled flag also tells CheckConnectionMethod whether retries
        /// are still allowed.
        /// </summary>
        System.Timers.Timer reconnectTimer;
        /// <summary>
        /// One-shot retry delay of MPI_CONNECT_INTERVAL, armed after a failed OpenSession; its
        /// handler, CheckConnectionMethod, reruns Execute.
        /// </summary>
        System.Timers.Timer intervalTimer;
        SendLogStateArgs sendLogStateArgs;

        //Control Method
        public SendLogConnect()
        {
            this.reconnectTimer = new System.Timers.Timer();
            reconnectTimer.AutoReset = false;
            reconnectTimer.Elapsed += this.IntervalTimerMethod;
            reconnectTimer.Interval = MPIConstant.MPI_TIMEOUT_CONNECT;
            this.intervalTimer = new System.Timers.Timer();
            intervalTimer.AutoReset = false;
            intervalTimer.Elapsed += this.CheckConnectionMethod;
            intervalTimer.Interval = MPIConstant.MPI_CONNECT_INTERVAL;
        }

        void AlertTimerMethod(MessageBoxResult result) {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.None;
            
            State = FlowStateResult.RequestState.ReceivedResponse;
            // IntervalTimerMethod and CancelConnecting both pass Cancel, so NextFlow keeps
            // whatever value Result already holds.
            if (result == MessageBoxResult.OK) {
                Result.NextFlow = this;
            }
            Result.NextArgs = this.Args;
            Result.Continuation = true;
            RaiseResult();
        }
        
        //Flow instance
        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {
            bool isConnected = MPIUtil.IsDeviceConnected(response);
            if (isConnected) {
                TransitionNextFlow();
            }
        }
        public override void Execute()
        {
            System.Threading.Thread.Sleep(MPIConstant.MPI_RECONNECT_INTERVAL);
            this.OwnArgs = (SendLogStateArgs)Args;
            
            if (TorvovanManager.IsConnected()) {
                TransitionNextFlow();
                return;
            }
            
            CallBack.ShowIndicator(CoreMessage.GetMessage("WAIT"), CancelConnecting);
            
            if (!String.IsNullOrEmpty(this.OwnArgs.TerminalIdentify)) {
                TorvovanManager.PriorityDeviceIdentify = this.OwnArgs.TerminalIdentify;
            }
            
            
            // Gives up only when no device can be selected and no identify is known; a known
            // identify keeps the attempt going.
            if (TorvovanManager.SelectPriorityDevice(false) == false && TorvovanManager.PriorityDeviceIdentify == null)
            {
                this.OwnArgs.TerminalIdentify = null;
                RaiseResultWithLastState(FlowStateResult.RequestState.Disconnect);
                return;
            }

            // State is None only on the first pass, so retries from CheckConnectionMethod neither
            // restart the overall timer nor switch the receive mode again.
            if (State == FlowStateResult.RequestState.None) {
                this.OwnArgs.TerminalIdentify = TorvovanManager.PriorityDeviceIdentify;
                TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Unsolicited;
                State = FlowStateResult.RequestState.WaitResponse;
                this.reconnectTimer.Enabled = true;
            }
            
            if (!TorvovanManager.OpenSession())
            {
                this.intervalTimer.Enabled = true;
            }
        }
        public void SetResult()
        {
            FlowStateResult result = this.Result;
            result.NextFlow = new SendLogGetDevice();
            result.NextArgs = this.Args;
            result.Continuation = true;
        }
        public void TransitionNextFlow()
        {
            this.IntervalTimerDisable();
            CancelTimeout();
            State = FlowStateResult.RequestState.ReceivedResponse;
            this.SetResult();
            RaiseResult();
        }
        
                
        void CheckConnectionMethod(Object sender, System.Timers.ElapsedEventArgs e)
        {
            if (EAManager.WokerBluetooth.IsBusy) {
                return;
            }
            ((System.Timers.Timer)sender).Enabled = false;
            // A disabled overall timer means the attempt already ended by timeout, cancel or
            // success, so no retry runs.
            if (!this.reconnectTimer.Enabled) return;
            Execute();
        }
        void IntervalTimerMethod(Object sender, System.Timers.ElapsedEventArgs e)
        {
            // If the Bluetooth worker is busy, the overall timer is re-armed for another full
            // interval instead of ending the attempt.
            if (EAManager.WokerBluetooth.IsBusy) {
                ((System.Timers.Timer)sender).Enabled = true;
                return;
            }
            IntervalTimerDisable();
            if (State != FlowStateResult.RequestState.WaitResponse) return;
            TorvovanManager.CloseSession();
            CallBack.CloseIndicator();
            AlertTimerMethod(MessageBoxResult.Cancel);
        }
        void CancelConnecting() {
            IntervalTimerDisable();
            CallBack.CloseIndicator();
            TorvovanManager.CloseSession();
            AlertTimerMethod(MessageBoxResult.Cancel);
        }

        void IntervalTimerDisable() {
            intervalTimer.Enabled = false;
            reconnectTimer.Enabled = false;
        }
        //他のログ送信フローに渡すメンバ
        public SendLogStateArgs OwnArgs {
            get {
                return sendLogStateArgs;
            }
            set {
                sendLogStateArgs = value;
            }
        }
    }
}
