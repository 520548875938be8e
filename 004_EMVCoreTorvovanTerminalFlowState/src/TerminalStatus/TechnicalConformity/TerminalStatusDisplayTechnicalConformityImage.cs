/*
 * Sends a DisplayImage command with argument "A" and waits for the terminal to answer. Any
 * solicited reply, whatever its content, cancels the timeout, marks the state ReceivedResponse
 * with Continuation set, and shows an information message. Once that blocking dialog returns, the
 * result is raised. No cancellation check is made and no next flow is assigned here.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System.Windows;
namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.TechnicalConformity
{
	public class TerminalStatusDisplayTechnicalConformityImage : MPIFlowState
	{
		private TerminalStatusStateArgs stateArgs;

		public TerminalStatusDisplayTechnicalConformityImage()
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

		private void OnMessageClosed(MessageBoxResult result)
		{
			// Runs only after the dialog has returned, because ShowMessage's result is passed
			// straight in.
			base.RaiseResult();
		}

		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			base.CancelTimeout();
			base.State = FlowStateResult.RequestState.ReceivedResponse;
			base.Result.Continuation = true;
			CallBack.CloseIndicator();
			this.OnMessageClosed(ShowMessages.ShowMessage(CoreMessage.GetMessage("E0039"), CoreMessage.GetMessage("MESG027"), MessageBoxButton.OK, MessageBoxImage.Asterisk));
		}

		public override void Execute()
		{
			base.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
			base.State = FlowStateResult.RequestState.WaitResponse;
			base.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayImage, null, null, "A"));
			base.SetTimeout(MPIConstant.MPI_TIMEOUT_DISPLAY_IMAGE);
		}
	}
}
