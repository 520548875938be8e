/*
 * Aborts the current transaction on the device, resets the device, and then moves on to a next
 * flow created from assembly parameters. Execute sets Abort and sends an Abort command. A response
 * that carries a Transaction_Declined TLV is recorded as SecondAC on the transaction state, clears
 * Abort and triggers a ResetDevice command. The next response, with Abort false, builds the next
 * flow through AssemblyInfo.CreateInstance and passes the same Args on.
 */
namespace EMVCore.TorvovanTerminal.FlowState.Settlement
{
	public class SettlementAbortTransaction : MPIFlowState
	{
		private SettlementStateArgs ownArgs;
		/// <summary>
		/// True between sending Abort and receiving the declined reply; it decides which branch a
		/// response takes.
		/// </summary>
		private bool abort;
		public SettlementAbortTransaction()
		{
		}
		public SettlementStateArgs OwnArgs
		{
			get
			{
				return ownArgs;
			}
			set
			{
				ownArgs = value;
			}
		}
		public bool Abort
		{
			get
			{
				return abort;
			}
			set
			{
				abort = value;
			}
		}
		public override void SolicitedResponseDidReceive(EMVCore.TorvovanTerminal.TLVParser.Parser.ResponseData response)
		{
			if (Abort)
			{
				EMVCore.TorvovanTerminal.TLVParser.Parser.TLVObject declinedTlv = EMVCore.TorvovanTerminal.TorvovanManager.MPIUtil.TlvObjectForDictionary(response.Tlv, EMVCore.TorvovanTerminal.TLVParser.Parser.TLVTag.Transaction_Declined);
				// While Abort is true, a response without a Transaction_Declined TLV does nothing:
				// the timeout stays armed and a later response takes the same branch.
				if (declinedTlv != null)
				{
					EMVCore.TorvovanTerminal.FlowState.Common.TransactionStateArgs transactionState = OwnArgs.TransactionState;
					// The tag stored is Transaction_Declined cast to a byte; SecondAC is the raw
					// response body.
					transactionState.SecondACTag = (byte)EMVCore.TorvovanTerminal.TLVParser.Parser.TLVTag.Transaction_Declined;
					transactionState.SecondAC = response.Body;
					CancelTimeout();
					Abort = false;
					State = FlowStateResult.RequestState.WaitResponse;
					this.TorvovanManager.WriteData(EMVCore.TorvovanTerminal.TorvovanManager.MPICommandCreater.CommandWithType(EMVCore.TorvovanTerminal.TorvovanManager.MPICommandType.ResetDevice));
					SetTimeout(EMVCore.Common.MPIConstant.MPI_TIMEOUT_RESET_DEVICE);
					return;
				}
			}
			else
			{
				CancelTimeout();
				FlowStateResult result = Result;
				EMVCore.AssemblyClass.AssemblyParameters parameters = h.bz(this, i.cj(-1296120153));
				result.NextFlow = EMVCore.AssemblyClass.AssemblyInfo.CreateInstance(parameters);
				result.NextArgs = Args;
				result.Continuation = true;
				RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
			}
		}
		public override void Execute()
		{
			this.TorvovanManager.receiveResponseType = EMVCore.TorvovanTerminal.TorvovanManager.EAManager.ReceiveResponseType.Solicited;
			OwnArgs = (SettlementStateArgs)Args;
			Abort = true;
			// Unlike PreSettlementSetSysClock, this indicator gets no cancel callback.
			EMVCore.Common.CallBack.ShowIndicator(EMVCore.Common.CoreMessage.GetMessage(i.cj(-1296105625)), false);
			State = FlowStateResult.RequestState.WaitResponse;
			this.TorvovanManager.WriteData(EMVCore.TorvovanTerminal.TorvovanManager.MPICommandCreater.CommandWithType(EMVCore.TorvovanTerminal.TorvovanManager.MPICommandType.Abort));
			SetTimeout(EMVCore.Common.MPIConstant.MPI_TIMEOUT_ABORT);
		}
	}
}
