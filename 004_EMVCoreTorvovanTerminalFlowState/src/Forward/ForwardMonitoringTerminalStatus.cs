/*
 * Waits for the terminal to report its status and turns a failure into an error result after
 * showing an alert. Execute puts the flow in WaitResponse. A failed solicited response or any
 * unsolicited response then sets Error and shows a message box, after which MessageDidClose raises
 * the Error result. That result is marked Treated and carries the current arguments on. A
 * successful solicited response changes nothing, and a cancel is reported as a received response
 * marked to continue.
 */
using System.Windows;
using System.Windows.Threading;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState.Forward
{
	public class ForwardMonitoringTerminalStatus : MPIFlowState
	{
		private enum AlertType : uint
		{
			None,
			MonitorTerminalStatus,
			TerminalStatus
		}

		private ForwardMonitoringTerminalStatus.AlertType alertType;

		private ForwardStateArgs forwardArgs;

		public ForwardMonitoringTerminalStatus()
		{
		}

		private void SetForwardArgs(ForwardStateArgs value)
		{
			forwardArgs = value;
		}

		private ForwardStateArgs GetForwardArgs()
		{
			return forwardArgs;
		}

		/// <summary>
		/// Runs after ShowMessage returns and acts only in the Error state, which both response
		/// handlers set before showing the alert.
		/// </summary>
		private void MessageDidClose(MessageBoxResult messageResult)
		{
			if (State != FlowStateResult.RequestState.Error)
			{
				return;
			}
			switch (alertType)
			{
			case ForwardMonitoringTerminalStatus.AlertType.MonitorTerminalStatus:
			case ForwardMonitoringTerminalStatus.AlertType.TerminalStatus:
			{
				FlowStateResult result = Result;
				result.NextArgs = Args;
				result.Treated = true;
				RaiseResultWithLastState(FlowStateResult.RequestState.Error);
				break;
			}
			}
		}

		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			if (State != FlowStateResult.RequestState.WaitResponse)
			{
				return;
			}
			if (!response.IsSuccess())
			{
				State = FlowStateResult.RequestState.Error;
				uint statusWord = BinaryUtil.IntWithHexString(response.Sw);
				if (statusWord == 40769u)
				{
					this.alertType = ForwardMonitoringTerminalStatus.AlertType.MonitorTerminalStatus;
					this.MessageDidClose(ShowMessages.ShowMessage(CoreMessage.GetMessage("ERROR_STATUS_WORD"), CoreMessage.GetMessage("MONITOR_TERMINAL_STATUS_ERROR")));
					return;
				}
				this.alertType = ForwardMonitoringTerminalStatus.AlertType.MonitorTerminalStatus;
				this.MessageDidClose(ShowMessages.ShowMessage(CoreMessage.GetMessage("ERROR_STATUS_WORD"), CoreMessage.GetMessage("MONITOR_TERMINAL_STATUS_ERROR")));
			}
		}

		public void UnsolicitedResponseDidReceive(ResponseData response)
		{
			if (State != FlowStateResult.RequestState.WaitResponse)
			{
				return;
			}
			State = FlowStateResult.RequestState.Error;
			// The status code is read from the raw bytes of the response's Status_Code TLV; codes
			// 10 and 11 give the abnormal-terminal alert, and any other code gives the generic
			// one.
			TLVObject statusCodeTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Status_Code);
			byte[] rawData = (statusCodeTlv == null) ? null : statusCodeTlv.RawData;
			int statusCode = BinaryUtil.ByteWithBytes(rawData);
			switch (statusCode)
			{
			case 10:
			case 11:
				this.alertType = ForwardMonitoringTerminalStatus.AlertType.TerminalStatus;
				this.MessageDidClose(ShowMessages.ShowMessage(CoreMessage.GetMessage("TERMINAL_STATE_ABNORMAL"), CoreMessage.GetMessage("MONITOR_TERMINAL_STATUS_ERROR")));
				return;
			}
			this.alertType = ForwardMonitoringTerminalStatus.AlertType.MonitorTerminalStatus;
			this.MessageDidClose(ShowMessages.ShowMessage(CoreMessage.GetMessage("ERROR_STATUS_WORD"), CoreMessage.GetMessage("MONITOR_TERMINAL_STATUS_ERROR")));
		}

		public override void Execute()
		{
			TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;
			this.SetForwardArgs((ForwardStateArgs)Args);
			State = FlowStateResult.RequestState.WaitResponse;
		}

		/// <summary>
		/// Overrides the base cancel without its state check: it always reports ReceivedResponse
		/// with Continuation set and with NextArgs holding the current arguments.
		/// </summary>
		public override void RaiseCancel()
		{
			FlowStateResult result = Result;
			result.NextArgs = Args;
			result.Continuation = true;
			RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}
	}
}
