/*
 * Queries the terminal's P2PE status and may flag that key injection is needed. Execute sends
 * P2PEStatus and arms a timeout. A reply with non-empty P2PE_Status data sets NeedsRKI on the
 * shared args when bit value 4 of its byte is clear. PrepareNextFlow publishes the flag to
 * TerminalStatusInfo and chains to TerminalStatusCheckRequiredVersion, whose BDK check may raise
 * the args flag further.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.GetInfo
{
	public class TerminalStatusGetP2PE : MPIFlowState
	{
		private TerminalStatusStateArgs stateArgs;

		public TerminalStatusGetP2PE()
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
			byte[] p2peStatus;
			TLVObject p2peStatusTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.P2PE_Status);
			if (p2peStatusTlv == null)
			{
				p2peStatus = null;
			}
			else
			{
				p2peStatus = p2peStatusTlv.RawData;
			}
			if (p2peStatus == null || p2peStatus.Length == 0)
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
			// For example, 0x05 & 4 gives 4, so the flag is left alone, while 0x03 & 4 gives 0, so
			// NeedsRKI becomes true. It is never cleared here.
			if ((BinaryUtil.ByteWithBytes(p2peStatus) & 4) != 4)
			{
				this.GetStateArgs().NeedsRKI = true;
			}
			base.State = FlowStateResult.RequestState.ReceivedResponse;
			this.PrepareNextFlow();
			base.RaiseResult();
		}

		public override void Execute()
		{
			base.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
			this.SetStateArgs((TerminalStatusStateArgs)base.Args);
			base.State = FlowStateResult.RequestState.WaitResponse;
			base.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.P2PEStatus));
			base.SetTimeout(MPIConstant.MPI_TIMEOUT_P2PE_STATUS);
		}

		private void PrepareNextFlow()
		{
			// Published before TerminalStatusCheckRequiredVersion runs. That state's BDK
			// comparison updates only the args flag and writes just BDKIndex to
			// TerminalStatusInfo.
			TerminalStatusInfo.NeedsRKI = this.GetStateArgs().NeedsRKI;
			base.Result.NextFlow = new TerminalStatusCheckRequiredVersion();
			base.Result.NextArgs = this.Args;
			base.Result.Continuation = true;
		}
	}
}
