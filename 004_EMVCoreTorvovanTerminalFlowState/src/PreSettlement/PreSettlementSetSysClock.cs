/*
 * Sets the device's system clock from PreSettlementStateArgs.SystemTime, then hands the
 * pre-settlement flow on to PreSettlementRebootDevice. Execute shows a cancellable progress
 * indicator, sends a SystemClock command and arms a timeout. The solicited response clears the
 * timeout, checks the shared cancel status, records SyncOfSystime and passes the same Args on.
 * cancel_callback sets the static cancel status to WAIT while the user is asked, so a response
 * that arrives meanwhile waits in CancelStatusWait before it decides whether to stop.
 */
namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
	public class PreSettlementSetSysClock : MPIFlowState
	{
		/// <summary>
		/// The same object as Args, cast once in Execute; values written to it reach later steps
		/// because Args is passed on as NextArgs.
		/// </summary>
		private PreSettlementStateArgs ownArgs;
		public PreSettlementSetSysClock()
		{
		}
		private PreSettlementStateArgs getOwnArgs()
		{
			return ownArgs;
		}
		private void setOwnArgs(PreSettlementStateArgs input)
		{
			ownArgs = input;
		}
		public override void SolicitedResponseDidReceive(EMVCore.TorvovanTerminal.TLVParser.Parser.ResponseData response)
		{
			CancelTimeout();
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
			{
				CancelStatusWait();
			}
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
			{
				return;
			}
			// Records that the clock was set; later steps can read it through IsSyncOfSystime.
			getOwnArgs().SyncOfSystime = true;
			FlowStateResult result = Result;
			result.NextFlow = new PreSettlementRebootDevice();
			result.NextArgs = Args;
			result.Continuation = true;
			RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}
		public override void Execute()
		{
			// Set before the write so that the reply is handled as solicited and arrives at
			// SolicitedResponseDidReceive.
			this.TorvovanManager.receiveResponseType = EMVCore.TorvovanTerminal.TorvovanManager.EAManager.ReceiveResponseType.Solicited;
			setOwnArgs((PreSettlementStateArgs)Args);
			EMVCore.Common.CallBack.ShowIndicator(EMVCore.Common.CoreMessage.GetMessage(i.cj(-1296105574)), new EMVCore.Common.CallBack.CallCancelProcessingDelegate(cancel_callback));
			State = FlowStateResult.RequestState.WaitResponse;
			this.TorvovanManager.WriteData(sysclockData(getOwnArgs().SystemTime));
			SetTimeout(EMVCore.Common.MPIConstant.MPI_TIMEOUT_SYSTEM_CLOCK);
		}
		/// <summary>
		/// The first 12 characters of input are read as two 6-character hex groups: the first goes
		/// into a TLV tagged UNKNOWN_F, the second into one tagged UNKNOWN_G. For example,
		/// "123456789012" splits into "123456" and "789012". Input shorter than 12 characters makes
		/// Substring throw.
		/// </summary>
		private byte[] sysclockData(string input)
		{
			byte[] body, timeTlv;
			byte[] date = EMVCore.TorvovanTerminal.TLVParser.Parser.BinaryUtil.BytesWithHexString(input.Substring(0, 6));
			body = EMVCore.TorvovanTerminal.TLVParser.Parser.BinaryUtil.SerializeWithTag((uint)EMVCore.TorvovanTerminal.TLVParser.Parser.TLVTag.UNKNOWN_F, date);
			byte[] time = EMVCore.TorvovanTerminal.TLVParser.Parser.BinaryUtil.BytesWithHexString(input.Substring(6, 6));
			timeTlv = EMVCore.TorvovanTerminal.TLVParser.Parser.BinaryUtil.SerializeWithTag((uint)EMVCore.TorvovanTerminal.TLVParser.Parser.TLVTag.UNKNOWN_G, time);
			// Grows body and copies timeTlv onto its end, so the payload is the UNKNOWN_F TLV
			// followed by the UNKNOWN_G TLV, wrapped below in a Command_Data TLV.
			System.Array.Resize<byte>(ref body, body.Length + timeTlv.Length);
			timeTlv.CopyTo(body, body.Length - timeTlv.Length);
			return EMVCore.TorvovanTerminal.TorvovanManager.MPICommandCreater.CommandWithType(EMVCore.TorvovanTerminal.TorvovanManager.MPICommandType.SystemClock, null, null, EMVCore.TorvovanTerminal.TLVParser.Parser.BinaryUtil.SerializeWithTag((uint)EMVCore.TorvovanTerminal.TLVParser.Parser.TLVTag.Command_Data, body));
		}
		private void cancel_callback()
		{
			// WAIT, held while the dialog is open, makes a response that arrives meanwhile block
			// in CancelStatusWait.
			FlowState.CancelStatus = FlowState.FlowStateCancelStatus.WAIT;
			CancelTimeout();
			EMVCore.Common.CallBack.CloseIndicator();
			// On OK, CANCEL makes pending handlers return early, the session is closed and
			// BackToTerminal is called.
			if (EMVCore.Common.ShowMessages.ShowMessage(EMVCore.Common.CoreMessage.GetMessage(i.cj(-1296106007)), EMVCore.Common.CoreMessage.GetMessage(i.cj(-1296106452)), System.Windows.MessageBoxButton.OKCancel) == System.Windows.MessageBoxResult.OK)
			{
				FlowState.CancelStatus = FlowState.FlowStateCancelStatus.CANCEL;
				this.TorvovanManager.CloseSession();
				EMVCore.Common.CallBack.BackToTerminal();
				return;
			}
			// On Cancel the status goes back to NONE and the indicator is shown again with the
			// same callback.
			FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;
			EMVCore.Common.CallBack.ShowIndicator(EMVCore.Common.CoreMessage.GetMessage(i.cj(-1296105574)), new EMVCore.Common.CallBack.CallCancelProcessingDelegate(cancel_callback));
		}
	}
}
