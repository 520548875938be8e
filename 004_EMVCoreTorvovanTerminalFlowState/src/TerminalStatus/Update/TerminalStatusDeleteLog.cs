/*
 * Sends a system-log command to the terminal as the first step of a fresh update, then hands over
 * to the battery check.
 */
using System.Resources;

using System.Windows;
using System.Windows.Threading;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.TLVParser.Generator;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState.TerminalStatus;

namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.Update
{
	public class TerminalStatusDeleteLog : MPIFlowState
	{
		public TerminalStatusDeleteLog()
		{
		}

		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			// Any solicited reply, whatever its content, counts as done and moves the flow on.
			this.CancelTimeout();

			this.State = FlowStateResult.RequestState.ReceivedResponse;

			nextState();

			this.RaiseResult();
		}

		public override void Execute()
		{
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

			this.State = FlowStateResult.RequestState.WaitResponse;

			this.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.SystemLog, "T"));
			SetTimeout(MPIConstant.MPI_TIMEOUT_DELETE_LOG);
		}

		private void nextState()
		{
			this.Result.NextFlow = new TerminalStatusCheckBattery();
			// This state never reads Args; they pass unchanged to the battery check, which casts
			// them to TerminalStatusStateArgs.
			this.Result.NextArgs = this.Args;

			this.Result.Continuation = true;
		}
	}
}
