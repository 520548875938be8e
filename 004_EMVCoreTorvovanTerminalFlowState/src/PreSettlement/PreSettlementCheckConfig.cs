/*
 * Asks the terminal for its configuration versions and chooses the next pre-settlement state from
 * them. Execute sends the get-configuration command. The children of the reply's Response_Data are
 * converted into TerminalConfigVersions on the shared PreSettlementStateArgs. DownloadFile then
 * fills its UpdateState with the files to fetch. The flow goes to PreSettlementDownloadUpdate when
 * an update is needed, or to PreSettlementCheckP2PE otherwise, passing the same args either way.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementCheckConfig : MPIFlowState
    {
        private PreSettlementStateArgs _args;

        public PreSettlementCheckConfig()
        { }

        private PreSettlementStateArgs StateArgs()
        {
            return _args;
        }

        private void SetStateArgs(PreSettlementStateArgs value)
        {
            _args = value;
        }

        #region MPIFlowState

        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            TLVObject configTLVObject = MPIUtil.TlvObjectForDictionary(
                response.Tlv, 
                TLVTag.Response_Data);

            // A reply without constructed Response_Data children is ignored, and the timeout keeps
            // running.
            if (configTLVObject == null || configTLVObject.ConstructedTLVObject == null ||
                configTLVObject.ConstructedTLVObject.Count == 0)
            {
                return;
            }

            CancelTimeout();
            if (CancelStatus == FlowStateCancelStatus.WAIT) CancelStatusWait();
            // A confirmed cancel leaves the received versions unused.
            if (CancelStatus == FlowStateCancelStatus.CANCEL) return;

            StateArgs().TerminalConfigVersions =
                MPIUtil.ConfigVersionsWithConfigRoot(
                configTLVObject.ConstructedTLVObject);

            DownloadFile();
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

            SetStateArgs((PreSettlementStateArgs)Args);
            State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.GetConfiguration));
            SetTimeout(MPIConstant.MPI_TIMEOUT_GET_CONFIGURATION);
        }

        // terminalConfigVersions 정보로 다운로드해야하는 파일을 리스트업 한다.
        private void DownloadFile()
        {
            // UpdateState is changed in place, so the download list and file types set here reach
            // the next state inside the same args object.
            UpdateStateArgs config = StateArgs().UpdateState;
            config.SetDownloadFileInfoWithConfigVersions(StateArgs().TerminalConfigVersions);

            config.OnceLogin = EMVCore.Common.AppDelegate.IsConfigUpdated;
            config.DownloadFileType = UpdateStateArgs.UpdateStateDownloadFileType.Config;
            config.UpdateFileType = UpdateStateArgs.UpdateStateUpdateFileType.Configs;

            FlowStateResult result = Result;
            // The branch is chosen only after the download list and the file types have been set
            // on config.
            if (config.IsUpdate())
            {
                result.NextFlow = new PreSettlementDownloadUpdate();
            }
            else
            {
                result.NextFlow = new PreSettlementCheckP2PE();
            }
            result.NextArgs = StateArgs();

            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }
        #endregion
    }
}
