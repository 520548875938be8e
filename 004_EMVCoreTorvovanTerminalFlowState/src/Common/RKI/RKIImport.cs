using System;

using EMVCore.Common;
using EMVCore.Utility;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState.Common.RKI
{
    /// <summary>
    /// Last step of the remote key injection: has the reader import the written key files (P2PE
    /// IMPORT) and records the BDK index the keys belong to. It ends the chain with no next flow.
    /// </summary>
    public class RKIImport : MPIFlowState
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

            // The next check for key injection compares against this index.
            if (AppDelegate.Latest_BDK_Index != null) {
                MPISettingsXML.Value.TermInfo.Last_BDK_Index = Convert.ToBase64String(new TripleDes().Encryptor(AppDelegate.Latest_BDK_Index));
                MPISettingsXML.Save();
            }

            FlowStateResult result = this.Result;
            result.NextFlow = null;
            result.NextArgs = Args;
            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        //flow
        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.P2PEImport));
            SetTimeout(MPIConstant.MPI_TIMEOUT_P2PE_IMPORT);
        }
    }
}
