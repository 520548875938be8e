/*
 * Reads the configuration versions stored on the terminal and decides whether configs need
 * downloading. Execute sends the get-configuration command. The reply's response-data TLV is
 * turned into a name-to-version map, which is stored on the shared arguments. nextState passes
 * that map to the update state to set up config download info. It then chooses the download step
 * if the update state reports an update, otherwise RKI if that is needed.
 */
using System.Resources;

using System.Windows;
using System.Windows.Threading;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.TLVParser.Generator;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState.TerminalStatus;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;

namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.Update
{
	public class TerminalStatusCheckConfig : MPIFlowState
	{
		private TerminalStatusStateArgs terminalStatusStateArgs;

		public TerminalStatusCheckConfig()
		{
		}

		private TerminalStatusStateArgs getTerminalStatusStateArgs()
		{
			return terminalStatusStateArgs;
		}

		private void setTerminalStatusStateArgs(TerminalStatusStateArgs args)
		{
			terminalStatusStateArgs = args;
		}

		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			TLVObject configVersions = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Response_Data);

			// A reply with no constructed children carries no versions and is ignored, leaving the
			// timeout armed.
			if ((configVersions == null) || (configVersions.ConstructedTLVObject == null) || (configVersions.ConstructedTLVObject.Count == 0))
			{
				return;
			}

			this.CancelTimeout();

			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
			{
				this.CancelStatusWait();
			}

			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
			{
				return;
			}

			this.getTerminalStatusStateArgs().TerminalConfigVersions = MPIUtil.ConfigVersionsWithConfigRoot(configVersions.ConstructedTLVObject);
			this.nextState();
		}

		public override void Execute()
		{
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

			this.setTerminalStatusStateArgs((TerminalStatusStateArgs)Args);

			this.State = FlowStateResult.RequestState.WaitResponse;

			this.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.GetConfiguration));
			SetTimeout(MPIConstant.MPI_TIMEOUT_GET_CONFIGURATION);
		}

		private void nextState()
		{
			UpdateStateArgs state = this.getTerminalStatusStateArgs().UpdateState;
			state.SetDownloadFileInfoWithConfigVersions(this.getTerminalStatusStateArgs().TerminalConfigVersions);

			// These settings mark the next download and update as config-type, and record whether
			// configs were already updated in this session.
			state.OnceLogin = AppDelegate.IsConfigUpdated;
			state.DownloadFileType = UpdateStateArgs.UpdateStateDownloadFileType.Config;
			state.UpdateFileType = UpdateStateArgs.UpdateStateUpdateFileType.Configs;

			FlowStateResult result = this.Result;

			// If there is no update and no RKI is needed, no next flow is assigned here.
			if (state.IsUpdate())
			{
				result.NextFlow = new TerminalStatusDownloadUpdate();
			}
			else if (this.getTerminalStatusStateArgs().NeedsRKI)
			{
				result.NextFlow = new TerminalStatusRKI();
			}

			result.NextArgs = this.Args;
			result.Continuation = true;

			// ReceivedResponse is passed along with the raise rather than being set on State
			// beforehand.
			this.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}
	}
}
