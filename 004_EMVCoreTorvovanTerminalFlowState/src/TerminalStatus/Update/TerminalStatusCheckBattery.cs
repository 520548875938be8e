/*
 * Asks the terminal for its battery level during a device update and decides whether the update
 * may go on. Execute sends the battery-status command and starts a timeout. The solicited reply is
 * decoded into a number and sorted into three ranges by the error and warning borders. A high
 * enough level moves straight to update-file selection. A low one closes the indicator and shows a
 * dialog whose handler, dialogBattery, either ends the flow or continues it. cancelProcessing is
 * the indicator's cancel action and follows the same CancelStatus steps as the reply handler.
 */
using System;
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
	public class TerminalStatusCheckBattery : MPIFlowState
	{
		private TerminalStatusStateArgs terminalStatusStateArgs;
		/// <summary>
		/// Last decoded level; dialogBattery reads it again after the dialog closes to choose its
		/// branch.
		/// </summary>
		private UInt32 battery;

		public TerminalStatusCheckBattery()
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

		private UInt32 getBattery()
		{
			return battery;
		}

		private void setBattery(UInt32 battery)
		{
			this.battery = battery;
		}

		private void dialogBattery(MessageBoxResult result)
		{
			// A cancel that ended the state while the dialog was open leaves nothing to raise.
			if (State == FlowStateResult.RequestState.Cancel)
			{
				return;
			}

			// Only the warning range continues: the indicator is shown again and the next flow is
			// set. In the error range no next flow is set here, so the result raised below stops
			// the update at this step.
			if (!((getBattery() >= 0) && (getBattery() <= MPIConstant.TERMINAL_BATTERY_ERROR_BORDER)))
			{
				CallBack.ShowIndicator(CoreMessage.GetMessage(CoreMessageDefinitions.APP_FAILED_UPDATE_TERMINAL_CONNECTION), this.cancelProcessing);

				nextState();
			}

			this.RaiseResult();
		}

		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			TLVObject tlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.UNKNOWN_L);
			Byte[] data = tlv != null ? tlv.RawData : null;

			// Replies without battery data are ignored; the timeout stays armed, so the state
			// keeps waiting.
			if ((data == null) || (data.Length == 0))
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

			this.State = FlowStateResult.RequestState.ReceivedResponse;
			this.setBattery((uint)BinaryUtil.ByteWithBytes(data));

			// Example: with error border E and warning border W, a reading of E gets the error
			// dialog, E + 1 through W gets the warning dialog, and W + 1 or more continues without
			// a dialog.
			if ((this.getBattery() >= 0) && (this.getBattery() <= MPIConstant.TERMINAL_BATTERY_ERROR_BORDER))
			{
				CallBack.CloseIndicator();

				dialogBattery(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessageDefinitions.APP_CHECK_BATTERY),
					CoreMessage.GetMessage(CoreMessageDefinitions.ERROR_TERMINAL_BATTERY)));
			}
			else if ((this.getBattery() >= MPIConstant.TERMINAL_BATTERY_ERROR_BORDER + 1) &&
					(this.getBattery() <= MPIConstant.TERMINAL_BATTERY_WARNING_BORDER))
			{
				CallBack.CloseIndicator();

				dialogBattery(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessageDefinitions.WARNING_LOW_BATTERY),
					CoreMessage.GetMessage(CoreMessageDefinitions.APP_CONTINUE_UPDATE), MessageBoxImage.Warning));
			}
			else
			{
				nextState();
				RaiseResult();
			}
		}

		public override void Execute()
		{
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

			this.setTerminalStatusStateArgs((TerminalStatusStateArgs)Args);

			this.State = FlowStateResult.RequestState.WaitResponse;

			this.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.BatteryStatus));

			SetTimeout(MPIConstant.MPI_TIMEOUT_BATTERY_STATUS);
		}

		private void nextState()
		{
			// Args pass through unchanged, so the shared update state reaches file selection.
			this.Result.NextFlow = new TerminalStatusSelectUpdateFile();
			this.Result.NextArgs = this.Args;

			this.Result.Continuation = true;
		}
		
		private void cancelProcessing()
		{
			// WAIT holds a reply that arrives while the dialog is open in CancelStatusWait until
			// the user answers.
			FlowState.CancelStatus = FlowState.FlowStateCancelStatus.WAIT;
			this.CancelTimeout();

			CallBack.CloseIndicator();

			if (ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessageDefinitions.APP_FAILED_UPDATE_TERMINAL_CONNECTION),
				CoreMessage.GetMessage(CoreMessageDefinitions.APP_PROCESSING_A_CANCEL), MessageBoxButton.OKCancel) == MessageBoxResult.OK)
			{
				FlowState.CancelStatus = FlowState.FlowStateCancelStatus.CANCEL;
				
				this.TorvovanManager.CloseSession();
				CallBack.ConfirmCardReaderInfo();
			}
			else
			{
				// Declining restores NONE, restarts the battery timeout stopped above, and shows
				// the indicator again with this same cancel action.
				FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;

				SetTimeout(MPIConstant.MPI_TIMEOUT_BATTERY_STATUS);

				CallBack.ShowIndicator(CoreMessage.GetMessage(CoreMessageDefinitions.APP_FAILED_UPDATE_TERMINAL_CONNECTION), this.cancelProcessing);
			}
		}
	}
}
