/*
 * Opens a session with the payment terminal before settlement. Once the device reports itself
 * connected, it picks the next pre-settlement state from the flow type and the update progress.
 * Execute selects the device, switches the manager to unsolicited responses and starts a one-shot
 * timeout. Each failed OpenSession arms a retry timer whose handler calls Execute again while the
 * timeout is still running. A connected notification goes through Reconnected, which stops both
 * timers and raises the result. A timeout instead asks the user whether to try again, and the
 * shared CancelStatus set by CancelProcessing halts Execute and Reconnected while a cancel is
 * pending or confirmed.
 */
using EMVCore.TorvovanTerminal.TorvovanManager;
using System.Windows;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;
using EMVCore.TorvovanTerminal.FlowState.Common.Login;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementConnect : MPIFlowState
    {
        /// <summary>
        /// One-shot overall deadline for connecting. StartTimer sets its interval according to
        /// whether this is a reconnect.
        /// </summary>
        private System.Timers.Timer _TimeoutTimer;
        /// <summary>
        /// One-shot delay between OpenSession attempts, fixed at MPI_CONNECT_INTERVAL. Its handler
        /// calls Execute again.
        /// </summary>
        private System.Timers.Timer _ConnectTimer;
        private PreSettlementStateArgs _Args;

        public PreSettlementConnect()
        {
            _TimeoutTimer           = new System.Timers.Timer();
            _TimeoutTimer.AutoReset = false;
            _TimeoutTimer.Elapsed   += new System.Timers.ElapsedEventHandler(TimeoutTimer_Elapsed);

            _ConnectTimer           = new System.Timers.Timer();
            _ConnectTimer.AutoReset = false;
            _ConnectTimer.Elapsed   += new System.Timers.ElapsedEventHandler(RetryTimer_Elapsed);
            _ConnectTimer.Interval  = MPIConstant.MPI_CONNECT_INTERVAL;
        }

        private void SetArgs(PreSettlementStateArgs value)
        {
            _Args = value;
        }

        private PreSettlementStateArgs Args()
        {
            return _Args;
        }
        #region timer event handler

        /// <summary>
        /// Retries only while the overall timeout timer is still enabled. Once that timer has fired
        /// or been cancelled, no further attempt is made.
        /// </summary>
        private void RetryTimer_Elapsed(object sender, System.Timers.ElapsedEventArgs e)
        {
            // Interface PC->MTC open is almost a synchronism and It is processed in the 
            // main thread that GUI is updated. When it is a long process, it may not 
            // finish normally. Processing separates it in time when it is a process of 
            // long time.
            if (EAManager.WokerBluetooth.IsBusy) { return; }

            ((System.Timers.Timer)sender).Enabled = false;
            if (!_TimeoutTimer.Enabled) { return; }

            Execute();
        }

        /// <summary>
        /// If the Bluetooth worker is still busy, the deadline is re-armed with the same interval.
        /// Otherwise both timers stop, and if the state has already left WaitResponse nothing is
        /// shown. The reconnect prompt runs on a task-pool thread rather than inside the timer
        /// callback.
        /// </summary>
        private void TimeoutTimer_Elapsed(object sender, System.Timers.ElapsedEventArgs e)
        {
            // Interface PC->MTC open is almost a synchronism and It is processed in the 
            // main thread that GUI is updated. When it is a long process, it may not 
            // finish normally. Processing separates it in time when it is a process of
            // long time.
            if (EAManager.WokerBluetooth.IsBusy) { _TimeoutTimer.Enabled = true; return; }

            this.CancelReconnect();
            if (this.State != FlowStateResult.RequestState.WaitResponse) { return; }

            CallBack.CloseIndicator();
            System.Threading.Tasks.Task.Factory.StartNew(this.ShowReconnect);
        }
        #endregion

        #region override method
        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {
            // Only unsolicited responses accepted by MPIUtil.IsDeviceConnected count. Anything
            // else is ignored and the timers keep running.
            if (EMVCore.TorvovanTerminal.TorvovanManager.MPIUtil.IsDeviceConnected(response))
            {
                this.Reconnected();
            }
        }

        public override void RaiseDisconnect()
        {
            // Both timers, the timeout and the session are stopped, and the reconnect flag is
            // cleared, before the base class handles the disconnect.
            this.CancelReconnect();
            CancelTimeout();
            this.TorvovanManager.CloseSession();
            CallBack.CloseIndicator();
            this.Args().UpdateState.Reconnect = false;
            base.RaiseDisconnect();
        }
        #endregion

        #region 抽象メソッドを実装する

        public override void Execute()
        {
            // While a cancel is pending or confirmed, a call from the retry timer does nothing.
            if (FlowState.CancelStatus != FlowState.FlowStateCancelStatus.NONE)
            {
                return;
            }

            this.SetArgs((PreSettlementStateArgs)base.Args);

            if (this.Args().UpdateState.IsReconnect)
            {
                CallBack.ShowIndicator(string.Format(CoreMessage.GetMessage("CORE_MSG_RECONNECTING"), this.Args().UpdateState.DisplayedText),
                                        CancelProcessing);
            }
            else
            {
                CallBack.ShowIndicator(CoreMessage.GetMessage("CORE_MSG_CONNECTING"), CancelProcessing);
            }

            // A device identity remembered from an earlier connection is made the preferred
            // device.
            if (this.Args().TransactionState.TerminalIdentify != null)
            {
                this.TorvovanManager.PriorityDeviceIdentify = this.Args().TransactionState.TerminalIdentify;
            }

            // On a first connection with no selectable device and no preferred identity, the flow
            // reports Disconnect and forgets the identity. Reconnects skip this check.
            if (!this.Args().UpdateState.IsReconnect && !this.TorvovanManager.SelectPriorityDevice(false) && this.TorvovanManager.PriorityDeviceIdentify == null)
            {
                this.Args().TransactionState.TerminalIdentify = null;
                this.RaiseResultWithLastState(FlowStateResult.RequestState.Disconnect);
                return;
            }

            // Only the first call, made with State None, sets up the wait and starts the timeout.
            // Retries from the connect timer find WaitResponse and leave the running deadline
            // alone, so one deadline covers all attempts.
            if (this.State == FlowStateResult.RequestState.None)
            {
                this.Args().TransactionState.TerminalIdentify = this.TorvovanManager.PriorityDeviceIdentify;
                this.TorvovanManager.receiveResponseType = EMVCore.TorvovanTerminal.TorvovanManager.EAManager.ReceiveResponseType.Unsolicited;
                this.State = FlowStateResult.RequestState.WaitResponse;
                this.StartTimer();
            }

            // A failed open schedules another Execute after MPI_CONNECT_INTERVAL. A successful one
            // waits for the connected notification in UnSolicitedResponseDidReceive.
            if (!this.TorvovanManager.OpenSession())
            {
                _ConnectTimer.Enabled = true;
            }
        }

        //ショーメソッドのメッセージボックスの結果を返すためのコールバックメソッド
        private void callBack(System.Windows.MessageBoxResult result)
        {
            // Handles the answer to the disconnected prompt. Cancel ends the flow marked Treated
            // with reconnect cleared. OK makes this same state the next flow, so it is executed
            // again with the same args.
            this.TorvovanManager.receiveResponseType = EMVCore.TorvovanTerminal.TorvovanManager.EAManager.ReceiveResponseType.None;

            this.State = FlowStateResult.RequestState.ReceivedResponse;
            if (result == System.Windows.MessageBoxResult.Cancel)
            {
                this.Args().UpdateState.Reconnect = false;
                this.Result.Treated = true;
            }
            else
            {
                this.Result.NextFlow = this;
                this.Result.Continuation = true;
            }

            this.Result.NextArgs = this.Args();
            this.RaiseResult();
        }

        #endregion

        private void setSatateNextSolicitedFlowState()
        {
            // For device updates, a first connection goes to log deletion. A reconnect goes to the
            // next update file, then a config re-check, then P2PE, and every update branch clears
            // Reconnect. For flow types other than UpdateDevice and SendLog, NextFlow is left as
            // it was while Continuation is still set.
            switch (this.Args().FlowType)
            {
                case PreSettlementStateArgs.PreSettlementFlowTypes.UpdateDevice:
                    UpdateStateArgs updateState = this.Args().UpdateState;
                    if (!updateState.IsReconnect)
                    {
                        this.Result.NextFlow = new PreSettlementDeleteLog();
                    }
                    else if (!updateState.IsAllUpdated())
                    {
                        this.Result.NextFlow = new PreSettlementSelectUpdateFile();
                    }
                        //コンフィグファイルを再度取得確認するかどうかのフラグ
                    else if (!updateState.IsReconfirmConfig)
                    {
                        this.Result.NextFlow = new PreSettlementCheckConfig();
                    }
                    else
                    {
                        this.Result.NextFlow = new PreSettlementCheckP2PE();
                    }
                    updateState.Reconnect = false;
                    break;
                case PreSettlementStateArgs.PreSettlementFlowTypes.SendLog:
                    this.Result.NextFlow = new PreSettlementSendLog();
                    break;
                default:
                    break;
            }
            this.Result.NextArgs = this.Args();
            this.Result.Continuation = true;
            return;
        }

        private void Reconnected()
        {
            // Both timers are stopped before the cancel check, so neither a retry nor the timeout
            // fires after the connection has been seen.
            this.CancelReconnect();
            CancelTimeout();

            //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            this.State = FlowStateResult.RequestState.ReceivedResponse;
            setSatateNextSolicitedFlowState();
            RaiseResult();
            return;
        }

        private void StartTimer()
        {
            // A reconnect uses MPI_TIMEOUT_RECONNECT and a first connection uses
            // MPI_TIMEOUT_CONNECT.
            _TimeoutTimer.Interval = this.Args().UpdateState.IsReconnect ? MPIConstant.MPI_TIMEOUT_RECONNECT : MPIConstant.MPI_TIMEOUT_CONNECT;
            _TimeoutTimer.Enabled = true;
        }

        //キャンセル処理を行う
        private void CancelReconnect()
        {
            _ConnectTimer.Enabled = false;
            _TimeoutTimer.Enabled = false;
        }

        private void CancelProcessing()
        {
            //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
            FlowState.CancelStatus = FlowState.FlowStateCancelStatus.WAIT;

            CancelReconnect();
            CancelTimeout();
            //ポップアップが生成している時は閉じる
            CallBack.CloseIndicator();

            if (ShowMessages.ShowMessage(CoreMessage.GetMessage("CORE_MSG_CONFIRM_REQ_EMV_PERFORMED_CANCEL"),
                                            CoreMessage.GetMessage("CORE_MSG_SALE_CAPTURE_CANCELED_TITLE"),
                                            System.Windows.MessageBoxButton.OKCancel)
                    == System.Windows.MessageBoxResult.OK)
            {
                //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
                FlowState.CancelStatus = FlowState.FlowStateCancelStatus.CANCEL;

                this.TorvovanManager.CloseSession();
                CallBack.BackToTerminal();
            }
            else
            {
                //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
                FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;

                // If the user continues and the device is still not connected, a fresh deadline
                // and another retry after the connect interval restart the attempt. If it
                // connected in the meantime, nothing is restarted.
                if (!TorvovanManager.IsConnected())
                {
                    this.StartTimer();
                    _ConnectTimer.Enabled = true;
                }
            }
        }

        private void ShowReconnect()
        {
            // Called from TimeoutTimer_Elapsed on a pool thread. The OK or Cancel answer is passed
            // straight to callBack.
            this.callBack(ShowMessages.ShowMessage(CoreMessage.GetMessage("CORE_MSG_CONNECT_DISCONNECTED"),
                                            CoreMessage.GetMessage("CORE_MSG_TITLE_CONFIRM"),
                                            System.Windows.MessageBoxButton.OKCancel));
        }
    }
}
