/*
 * Asks the terminal for its configuration, stores the config versions it reports and moves the
 * pre-settlement flow on to PreSettlementGetSysClock. Execute switches the manager to solicited
 * replies, sends GetConfiguration and arms a timeout. SolicitedResponseDidReceive checks the
 * reply, fills Args.TerminalConfigVersions and raises a continuation result that carries the same
 * args object.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementGetConfig : MPIFlowState
    {
        private PreSettlementStateArgs _args;

        public PreSettlementGetConfig()
        {

        }

        #region Properties
        private PreSettlementStateArgs Args
        {
            get { return _args; }
            set { _args = value; }
        }
        #endregion

        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            TLVObject responseData = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Response_Data);
            // A reply without a constructed Response_Data holding at least one child is ignored,
            // and the timeout armed in Execute keeps running.
            if (responseData == null || responseData.ConstructedTLVObject == null || responseData.ConstructedTLVObject.Count == 0)
            {
                return;
            }

            // The timeout is cancelled before the cancel check, so a cancelled flow returns with
            // no result raised and no timeout pending.
            CancelTimeout();

            if (CancelStatus == FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }

            if (CancelStatus == FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            // Args is assigned only in Execute, which must run before any reply is handled here.
            Args.TerminalConfigVersions = MPIUtil.ConfigVersionsWithConfigRoot(responseData.ConstructedTLVObject);

            /* Continue */
            var result = Result;
            result.NextFlow = new PreSettlementGetSysClock();
            result.NextArgs = Args;
            result.Continuation = true;

            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

            Args = (PreSettlementStateArgs)base.Args;

            State = FlowStateResult.RequestState.WaitResponse;

            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.GetConfiguration));

            SetTimeout(MPIConstant.MPI_TIMEOUT_GET_CONFIGURATION);
        }
    }
}
