/*
 * Connects to the terminal before PIN input or log sending, then hands off to the next flow.
 * Execute picks the device ID from the transaction args or by SelectPriorityDevice and opens a
 * session. Two one-shot timers share the work: connectTimer limits the whole wait, and
 * disconnectTimer runs Execute again after a failed OpenSession. Completion comes when the device
 * is already connected or when a device-connected unsolicited response arrives. The cancel button
 * and the connect timeout both show a dialog; OK after the timeout starts a new InputPINConnect,
 * while other choices report continuation without setting a next flow.
 */
using EMVCore.TorvovanTerminal.TorvovanManager.MPICommandForward;
using EMVCore.Common;
using EMVCore.Common.Log;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System.Windows;
using EMVCore.TorvovanTerminal.TorvovanManager.MPICommandForward.ParameterStructs.CT;
using System.Timers;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;

namespace EMVCore.TorvovanTerminal.FlowState.InputPIN
{
    public class InputPINConnect : MPIFlowState
    {
        /// <summary>
        /// Deadline for the whole connect attempt; while it is enabled, retries from
        /// disconnectTimer are still allowed.
        /// </summary>
        Timer connectTimer;
        /// <summary>
        /// Retry trigger after a failed OpenSession; when it elapses, Execute runs again.
        /// </summary>
        Timer disconnectTimer;
        private InputPINStateArgs ownArgs;

        public InputPINStateArgs OwnArgs
        {
            get { return ownArgs; }
            set { ownArgs = value; }
        }

        public InputPINConnect()
        {

            // 接続開始後、指定秒数後に接続されているか判断する
            connectTimer = new Timer();
            connectTimer.AutoReset = false;
            connectTimer.Elapsed += ConnectTimeOut;
            connectTimer.Interval = MPIConstant.MPI_TIMEOUT_CONNECT;

            // 一定時間後に接続処理を再実行
            disconnectTimer = new Timer();
            disconnectTimer.AutoReset = false;
            disconnectTimer.Elapsed += ConnectCheckConnected;
            disconnectTimer.Interval = MPIConstant.MPI_CONNECT_INTERVAL;
        }

        /// <summary>
        /// 応答受信確認メソッド(非同期)
        /// </summary>
        /// <param name="response">通信応答</param>
        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {
            //単一POSでＥＭＶ取引開始でも指定端末と接続できるようにする。
            if (EMVCore.TorvovanTerminal.TorvovanManager.MPIUtil.IsDeviceConnected(response))
            {
                // Any unsolicited response that MPIUtil reports as device-connected completes the
                // flow.
                ConnectCheckConnected();
            }
        }

        /// <summary>
        /// フロー初期化
        /// </summary>
        public override void Execute()
        {
            // Execute does nothing while a cancel confirmation is pending or after a cancel, so a
            // retry that fires then is ignored.
            if (FlowState.CancelStatus != FlowState.FlowStateCancelStatus.NONE)
            {
                return;
            }

            ownArgs = (InputPINStateArgs)Args;

            // An existing connection goes straight to completion without showing the cancelable
            // indicator.
            if (TorvovanManager.IsConnected())
            {
                // 接続されていたら、机ＩＤ読み取り
                ConnectCheckConnected();
                return;
            }
            else
            {
                // キャンセル可能インジケータ表示
                CallBack.ShowIndicator(CoreMessage.GetMessage("RDMESSAGE"), ConnectCancel);
            }

            TransactionStateArgs stateTransArgs = ownArgs.TransactionState;
            //送信ログでＩＤ設定。リトライでなければ次に接続するＩＤを設定する。
            if (!string.IsNullOrEmpty(stateTransArgs.TerminalIdentify))
            {
                // A non-empty identify from the transaction args overrides PriorityDeviceIdentify;
                // otherwise the value the manager already holds is used.
                TorvovanManager.PriorityDeviceIdentify = stateTransArgs.TerminalIdentify;
            }

            // 接続する端末を決める。
            // モードが過去端末リストでID指定がなかった場合には、端末リストから端末を決める。
            if (TorvovanManager.PriorityDeviceIdentify == null)
            {
                // The device list is consulted only when no ID is set; if no device is found, the
                // identify is cleared and the flow ends with Disconnect.
                if (!TorvovanManager.SelectPriorityDevice(false))
                {
                    // 過去端末リストの場合に端末が見つからなかったらエラーにして終了。
                    stateTransArgs.TerminalIdentify = null;
                    RaiseResultWithLastState(FlowStateResult.RequestState.Disconnect);
                    return;
                }
            }

            // Only the first run enters this block; a retry finds State already at WaitResponse,
            // so connectTimer is not restarted and the original deadline still applies.
            if (State == FlowStateResult.RequestState.None)
            {
                // 机ID設定
                stateTransArgs.TerminalIdentify = TorvovanManager.PriorityDeviceIdentify;
                // AsyncならReceiveResponseType.Unsolicitedを設定
                TorvovanManager.receiveResponseType = EMVCore.TorvovanTerminal.TorvovanManager.EAManager.ReceiveResponseType.Unsolicited;
                // コマンド送信開始したので、待ち状態に変更
                State = FlowStateResult.RequestState.WaitResponse;
                // 接続後、指定秒数後に接続完了したかを判別するタイムアウト設定
                connectTimer.Enabled = true;
            }

            //接続処理
            if (!TorvovanManager.OpenSession())
            {
                // 接続失敗時は、一定時間後に接続処理を再実行する。
                disconnectTimer.Enabled = true;
            }
        }

        /// <summary>
        /// 切断時処理(共通)
        /// </summary>
        public override void RaiseDisconnect()
        {
            // タイマー停止
            StopTimer();

            // 接続待ち状態までを初期化にしたので、コマンドタイムアウトは不要
            CancelTimeout();

            // 切断処理
            TorvovanManager.CloseSession();

            CallBack.CloseIndicator();

            // Timers and the command timeout are stopped before the base disconnect, so neither
            // timer fires into a closed session.
            base.RaiseDisconnect();
        }

        /// <summary>
        /// 接続しているか、チェックする。
        /// </summary>
        private void ConnectCheckConnected(object senderTimer, ElapsedEventArgs e)
        {
            // While Bluetooth work is busy, the tick returns at once and no retry is made.
            if (EMVCore.TorvovanTerminal.TorvovanManager.EAManager.WokerBluetooth.IsBusy == true) return;

            ((System.Timers.Timer)senderTimer).Enabled = false;

            // A stopped connectTimer means the attempt has already completed, timed out or been
            // cancelled, so no retry is made.
            if (!connectTimer.Enabled)
            {
                // 指定時間を待つまでもなく接続されていたら接続しない。
                return;
            }

            // 接続フロー再実行
            Execute();
        }

        /// <summary>
        /// 接続タイムアウトを超えていた場合
        /// </summary>
        private void ConnectTimeOut(object senderTimer, ElapsedEventArgs e)
        {
            // Put off while Bluetooth work is busy: the one-shot timer is armed again.
            if (EMVCore.TorvovanTerminal.TorvovanManager.EAManager.WokerBluetooth.IsBusy == true)
            {
                ((System.Timers.Timer)senderTimer).Enabled = true;
                // The one-shot timer is armed again so the timeout is checked once the busy work
                // ends.
                return;
            }

            StopTimer();

            // The timeout is acted on only while still waiting; a completed connection has already
            // moved State on.
            if (State != FlowStateResult.RequestState.WaitResponse)
            {
                return;
            }

            // 切断処理
            TorvovanManager.CloseSession();

            CallBack.CloseIndicator();

            // OK on this dialog leads to a new connect flow through ConnectCancelAfterProcessing;
            // Cancel ends the attempt.
            MessageBoxResult mbr = ShowMessages.ShowMessage(CoreMessage.GetMessage("MP119"), CoreMessage.GetMessage("MM007"), MessageBoxButton.OKCancel, MessageBoxImage.Error);
            ConnectCancelAfterProcessing(mbr);
        }

        /// <summary>
        /// 接続完了時の処理
        /// </summary>
        private void ConnectCheckConnected()
        {
            StopTimer();

            CancelTimeout();

            // 次フローへ
            FlowStateResult result = Result;
            // Only the two listed flow types set a next flow; any other value leaves NextFlow as
            // it was.
            switch (ownArgs.FlowType)
            {
	            case InputPINStateArgs.InputPINFlowType.InputPIN:  
                    result.NextFlow = new InputPINInput();
		            break;
                case InputPINStateArgs.InputPINFlowType.SendLog:
                    result.NextFlow = new InputPINSendLog();
		            break;
            }
            result.NextArgs = Args;
            // 処理継続
            result.Continuation = true;

            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        /// <summary>
        /// 接続中キャンセルボタン押下
        /// </summary>
        private void ConnectCancel()
        {
	        // WAIT is set before the dialog so that any timer-driven Execute returns early while
	        // the user decides.
	        FlowState.CancelStatus = FlowState.FlowStateCancelStatus.WAIT;
        	
            StopTimer();

            CancelTimeout();

            // インジケータクローズ
            CallBack.CloseIndicator();

            MessageBoxResult mbr = ShowMessages.ShowMessage(CoreMessage.GetMessage("MP121"), CoreMessage.GetMessage("MT031"), MessageBoxButton.OKCancel);
            // Confirming the cancel closes the session and passes Cancel, so no reconnect flow is
            // set.
            if (mbr == MessageBoxResult.OK)
            {
                FlowState.CancelStatus = FlowState.FlowStateCancelStatus.CANCEL;

                // 切断処理
                TorvovanManager.CloseSession();
                ConnectCancelAfterProcessing(MessageBoxResult.Cancel);
            }
            else
            {
                // If the user declines, the status returns to NONE so that Execute can run again.
                FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;

                // 接続していないか、接続コマンド送信したが、反応ない場合。
                if (!TorvovanManager.IsConnected())
                {
                    // 接続設定再度実行させるため、トリガー設定
                    connectTimer.Enabled = true;
                    // Both timers are re-armed, which gives a full new connect deadline and a
                    // retry after the interval.
                    disconnectTimer.Enabled = true;
                }
            }
        }

        /// <summary>
        /// 処理完了後の接続中キャンセルボタン押下
        /// </summary>
        /// <param name="mbr"></param>
        private void ConnectCancelAfterProcessing(MessageBoxResult mbr)
        {
            FlowStateResult result = Result;
            // Only OK sets a new InputPINConnect with the same Args; Continuation and
            // ReceivedResponse are reported in either case.
            if (mbr == MessageBoxResult.OK)
            {
                /// 再度接続
                result.NextFlow = new InputPINConnect();
                result.NextArgs = Args;
            }
            /// キャンセルの場合、nextがnullのためキャンセルされる。
            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        /// <summary>
        /// 接続時のタイマー停止
        /// </summary>
        private void StopTimer()
        {
            // 再接続タイマー停止
            disconnectTimer.Enabled = false;

            // 接続できるまでのタイマー停止
            connectTimer.Enabled = false;
        }

    }
}
