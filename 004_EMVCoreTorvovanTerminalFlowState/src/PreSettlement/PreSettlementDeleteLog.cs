/*
 * Sends the terminal a system-log command in solicited mode under the delete-log timeout. On the
 * reply, it marks DeletedLog on the shared args and continues to PreSettlementCheckBattery.
 */
using static EMVCore.TorvovanTerminal.TorvovanManager.EAManager;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.FlowState.Common;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementDeleteLog : MPIFlowState
    {
        public PreSettlementDeleteLog()
        {
        }

        #region override method
        
        //決済端末から返却されたレスポンスを処理するオーバーライド
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            // The reply's content is not examined, so any solicited reply counts as success. The
            // timeout is cancelled first, then the shared cancel status is honoured.
            this.CancelTimeout();

            //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
            if (TorvovanTerminal.FlowState.FlowState.CancelStatus == TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }
            if (TorvovanTerminal.FlowState.FlowState.CancelStatus == TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            ((PreSettlementStateArgs)this.Args).DeletedLog = true;

            FlowStateResult Result_ = Result;
            Result_.NextFlow = new PreSettlementCheckBattery();
            Result_.NextArgs = Args;
            Result_.Continuation = true;
            this.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);

            return;
        }

        #endregion

        #region 抽象メソッドを実装する
        
        public override void Execute()
        {
            // Solicited mode and WaitResponse are set before the command is written, so both are
            // in place when the reply arrives.
            this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            this.State = FlowStateResult.RequestState.WaitResponse;
            //書き込みログを削除する
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.SystemLog, "CLRLOG"));

            // The timeout is armed only after the write.
            SetTimeout(MPIConstant.MPI_TIMEOUT_DELETE_LOG);
        }

        #endregion
    }
}
