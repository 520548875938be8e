/*
 * Stops the device transaction in two command steps and then hands off to log sending. Execute
 * switches the manager to solicited responses, sets IsAbort, writes the Abort command and starts
 * its timeout. The first solicited response clears IsAbort and writes ResetDevice with its own
 * timeout. The second response moves on to InputPINSendLog with the same Args and continuation
 * set.
 */
using System.Timers;

using EMVCore.TorvovanTerminal.EMVTransaction.EMVTX.Structure;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Common.Log;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;

namespace EMVCore.TorvovanTerminal.FlowState.InputPIN
{
    public class InputPINAbortTransaction : MPIFlowState
    {
        private InputPINStateArgs ownArgs;

        public InputPINStateArgs OwnArgs
        {
            get { return ownArgs; }
            set { ownArgs = value; }
        }

        // 中止かキャンセルか
        private bool isAbort;
        /// <summary>
        /// Selects the step the next solicited response belongs to: true while the Abort reply is
        /// awaited, false while the ResetDevice reply is awaited.
        /// </summary>
        public bool IsAbort
        {
            get { return isAbort; }
            set { isAbort = value; }
        }

        /// <summary>
        /// 応答受信確認メソッド(同期)
        /// </summary>
        /// <param name="response">通信応答</param>
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            // The reply to Abort arrives here first; its timeout is cancelled before the reset
            // command is sent.
            if (IsAbort)
            {
                // 中止完了
                CancelTimeout();

                // Cleared before ResetDevice is written so that the reset reply takes the else
                // branch.
                IsAbort = false;
                // コマンド送信開始したので、待ち状態に変更
                State = FlowStateResult.RequestState.WaitResponse;

                // コマンド作成送信処理
                TorvovanManager.WriteData(EMVCore.TorvovanTerminal.TorvovanManager.MPICommandCreater.CommandWithType(EMVCore.TorvovanTerminal.TorvovanManager.MPICommandType.ResetDevice));

                // タイムアウト設定
                SetTimeout(MPIConstant.MPI_TIMEOUT_RESET_DEVICE);
            }
            else
            {
                // デバイスリセット
                CancelTimeout();

                // The reset reply ends this flow; the unchanged Args go on to InputPINSendLog.
                FlowStateResult result = Result;
                result.NextFlow = new InputPINSendLog();
                result.NextArgs = Args;
                // 次フローに処理を引き継ぐのでisContinuationはtrue設定
                result.Continuation = true;

                //支払い失敗時、EMVTX手続き完了を受信しているのでステータスレスポンス受信後、送信する。
                RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
                
            }
        }

        /// <summary>
        /// フロー初期化メソッド
        /// 実装クラスにコマンドの生成にて利用された引数(FlowStateArg)がMiuraMangerの引数(FlowState:StateArgment)とし設定
        /// された場合の処理を記述
        /// </summary>
        public override void Execute()
        {
            // AsyncならReceiveResponseType.Unsolicitedを設定
            TorvovanManager.receiveResponseType = EMVCore.TorvovanTerminal.TorvovanManager.EAManager.ReceiveResponseType.Solicited;

            // Args must be InputPINStateArgs, otherwise the cast throws.
            ownArgs = (InputPINStateArgs)Args;
            // Set before Abort is written so that its reply is handled as the first step.
            IsAbort = true;

            // 読取中操作禁止インジケータ表示
            CallBack.ShowIndicator(CoreMessage.GetMessage("RDMESSAGE"), false);

            // コマンド送信開始したので、待ち状態に変更
            State = FlowStateResult.RequestState.WaitResponse;

            // コマンド作成送信
            TorvovanManager.WriteData(EMVCore.TorvovanTerminal.TorvovanManager.MPICommandCreater.CommandWithType(EMVCore.TorvovanTerminal.TorvovanManager.MPICommandType.Abort));

            // タイムアウト設定
            SetTimeout(MPIConstant.MPI_TIMEOUT_ABORT);
        }
    }
}
