using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState.Common.RKI
{
    /// <summary>
    /// First step of the remote key injection: has the reader prepare its key files (P2PE
    /// INITIALISE), then selects the first of them for reading.
    /// </summary>
    public class RKIInitialize : MPIFlowState
    {
        //Solicited
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            CancelTimeout();
            if (CancelStatus == FlowState.FlowStateCancelStatus.WAIT) {
                CancelStatusWait();
            }

            if (CancelStatus == FlowState.FlowStateCancelStatus.CANCEL) {
                return;
            }

            RKIStateArgs rkiStateArgs = (RKIStateArgs)Args;
            rkiStateArgs.ReadFileType = RKIStateArgs.RKIReadFileType.ProdSign;

            FlowStateResult result = this.Result;
            result.NextFlow = new RKISelect();
            result.NextArgs = Args;
            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        //flow
        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.P2PEInitialize));
            SetTimeout(MPIConstant.MPI_TIMEOUT_P2PE_INITIALIZE);
        }
    }
}
