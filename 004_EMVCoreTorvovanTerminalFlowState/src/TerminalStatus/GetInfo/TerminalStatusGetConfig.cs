/*
 * Asks the terminal for its configuration, turns the reply into a set of config versions, and
 * moves the status flow on. Execute sends GetConfiguration and arms a timeout. A reply with a
 * non-empty constructed Response_Data TLV is handed to MPIUtil.ConfigVersionsWithConfigRoot, and
 * the result is stored as TerminalConfigVersions on the shared args. After cancellation is
 * checked, the flow continues to TerminalStatusGetP2PE with the same args.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.GetInfo
{
	public class TerminalStatusGetConfig : MPIFlowState
	{
		private TerminalStatusStateArgs stateArgs;

		public TerminalStatusGetConfig()
		{
		}

		private TerminalStatusStateArgs GetStateArgs()
		{
			return this.stateArgs;
		}

		private void SetStateArgs(TerminalStatusStateArgs args)
		{
			this.stateArgs = args;
		}

		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			TLVObject responseDataTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Response_Data);
			// A missing or empty Response_Data structure is ignored without cancelling the
			// timeout, so the state keeps waiting for a usable reply.
			if (responseDataTlv == null || responseDataTlv.ConstructedTLVObject == null || responseDataTlv.ConstructedTLVObject.Count == 0)
			{
				return;
			}
			base.CancelTimeout();
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
			{
				base.CancelStatusWait();
			}
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
			{
				return;
			}
			// TerminalConfigVersions is later passed to UpdateStateArgs by
			// TerminalStatusCheckRequiredVersion to detect config updates.
			this.GetStateArgs().TerminalConfigVersions = MPIUtil.ConfigVersionsWithConfigRoot(responseDataTlv.ConstructedTLVObject);
			FlowStateResult result = base.Result;
			result.NextFlow = new TerminalStatusGetP2PE();
            result.NextArgs = this.Args;
			base.Result.Continuation = true;
			base.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}

		public override void Execute()
		{
			base.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
			this.SetStateArgs((TerminalStatusStateArgs)base.Args);
			base.State = FlowStateResult.RequestState.WaitResponse;
			base.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.GetConfiguration));
			base.SetTimeout(MPIConstant.MPI_TIMEOUT_GET_CONFIGURATION);
		}
	}
}
