/*
 * Reads the terminal's battery level and decides whether the status flow may go on. Execute sends
 * BatteryStatus and arms a timeout, and the solicited reply's raw TLV bytes become batteryLevel. A
 * level at or below TERMINAL_BATTERY_ERROR_BORDER shows an error and ends in Error. A level up to
 * TERMINAL_BATTERY_WARNING_BORDER shows a warning and then continues, and a higher level continues
 * directly. Continuing publishes the level to TerminalStatusInfo.BatteryPercent and chains to
 * TerminalStatusGetDevice with the same args.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.Others.Utility;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System.Collections.Generic;
using System.Windows;
namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.GetInfo
{
	public class TerminalStatusGetBattery : MPIFlowState
	{
		private TerminalStatusStateArgs stateArgs;

		/// <summary>
		/// Set from the reply. OnBatteryMessageClosed reads it again to tell whether the closed
		/// dialog was the error or the warning.
		/// </summary>
		private uint batteryLevel;

		public TerminalStatusGetBattery()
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

		private uint GetBatteryLevel()
		{
			return this.batteryLevel;
		}

		private void SetBatteryLevel(uint level)
		{
			this.batteryLevel = level;
		}

		/// <summary>
		/// Repeats the error-border test to tell which message was closed. Suppose the error border
		/// were 10 and the warning border 20. A level of 8 would end the flow in Error, marked
		/// Treated. A level of 15 would reshow the indicator with a cancel action and continue. A
		/// state already set to Cancel does nothing.
		/// </summary>
		private void OnBatteryMessageClosed(MessageBoxResult result)
		{
			if (base.State == FlowStateResult.RequestState.Cancel)
			{
				return;
			}
			if (this.GetBatteryLevel() >= 0 && this.GetBatteryLevel() <= MPIConstant.TERMINAL_BATTERY_ERROR_BORDER)
			{
				base.Result.Treated = true;
				base.RaiseResultWithLastState(FlowStateResult.RequestState.Error);
				return;
			}
			CallBack.ShowIndicator(CoreMessage.GetMessage("MESG019"), () => this.ConfirmCancel());
			this.ProceedToDeviceInfo();
		}

		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			byte[] batteryData;
			// A reply without this tag, or with empty data, is ignored, and the timeout stays
			// armed so the state keeps waiting.
			TLVObject batteryTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.UNKNOWN_L);
			if (batteryTlv == null)
			{
				batteryData = null;
			}
			else
			{
				batteryData = batteryTlv.RawData;
			}
			if (batteryData == null || batteryData.Length == 0)
			{
				return;
			}
			// The timeout is cancelled only once usable data has arrived, and cancellation is
			// checked before the level is acted on.
			base.CancelTimeout();
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
			{
				base.CancelStatusWait();
			}
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
			{
				return;
			}
			this.SetBatteryLevel(BinaryUtil.ByteWithBytes(batteryData));
			if (this.GetBatteryLevel() >= 0 && this.GetBatteryLevel() <= MPIConstant.TERMINAL_BATTERY_ERROR_BORDER)
			{
				CallBack.CloseIndicator();
				this.OnBatteryMessageClosed(ShowMessages.ShowMessage(CoreMessage.GetMessage("E0028"), CoreMessage.GetMessage("E0001")));
				return;
			}
			if (this.GetBatteryLevel() >= MPIConstant.TERMINAL_BATTERY_ERROR_BORDER + 1 && this.GetBatteryLevel() <= MPIConstant.TERMINAL_BATTERY_WARNING_BORDER)
			{
				CallBack.CloseIndicator();
				this.OnBatteryMessageClosed(ShowMessages.ShowMessage(CoreMessage.GetMessage("E0027"), CoreMessage.GetMessage("E0010"), MessageBoxImage.Exclamation));
				return;
			}
			this.ProceedToDeviceInfo();
		}

		public override void Execute()
		{
			// The state is set to WaitResponse before the command is written, and the timeout is
			// armed only after the write.
			base.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
			this.SetStateArgs((TerminalStatusStateArgs)base.Args);
			base.State = FlowStateResult.RequestState.WaitResponse;
			base.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.BatteryStatus));
			base.SetTimeout(MPIConstant.MPI_TIMEOUT_BATTERY_STATUS);
		}

		/// <summary>
		/// Both the direct path and the warning path end here, so BatteryPercent is always
		/// published before the chain moves on.
		/// </summary>
		private void ProceedToDeviceInfo()
		{
			TerminalStatusInfo.BatteryPercent = this.GetBatteryLevel();
			FlowStateResult result = base.Result;
			result.NextFlow = new TerminalStatusGetDevice();
            result.NextArgs = this.Args;
			base.Result.Continuation = true;
			base.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}

		/// <summary>
		/// Differs from the other cancel handlers by re-arming the battery timeout when the user
		/// declines, because the timeout was cancelled on entry.
		/// </summary>
		private void ConfirmCancel()
		{
			FlowState.CancelStatus = FlowState.FlowStateCancelStatus.WAIT;
			this.CancelTimeout();
			CallBack.CloseIndicator();
			if (ShowMessages.ShowMessage(CoreMessage.GetMessage("MESG025"), CoreMessage.GetMessage("MESG05"), MessageBoxButton.OKCancel) != MessageBoxResult.OK)
			{
				FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;
				this.SetTimeout(MPIConstant.MPI_TIMEOUT_BATTERY_STATUS);
				CallBack.ShowIndicator(CoreMessage.GetMessage("MESG019"), () => this.ConfirmCancel());
			}
			else
			{
				FlowState.CancelStatus = FlowState.FlowStateCancelStatus.CANCEL;
				base.TorvovanManager.CloseSession();
				CallBack.ConfirmCardReaderInfo();
			}
		}
	}
}
