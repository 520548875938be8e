/*
 * Cancels a swipe-or-insert transaction by always sending Abort and then ResetDevice, whether or
 * not a transaction was started. Replies are received as SolicitedOrError. As in
 * SwipeOrInsertAbortTransaction, the _IsAbortTransaction flag separates the abort reply from the
 * reset reply. After the reset reply, the flow continues with the same Args, and with
 * SwipeOrInsertSendLog as the next flow when SendLog is set.
 */
using EMVCore.AssemblyClass;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.LanSetting;
using EMVCore.TorvovanTerminal.FlowState.Common.Login;
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;
using EMVCore.TorvovanTerminal.FlowState.Settlement;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Shift;
using EMVCore.Trace;
namespace EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert
{
	public class SwipeOrInsertAbortTransactionNoSettlement : MPIFlowState
	{
		private SwipeOrInsertStateArgs _OwnArgs;
		private bool _IsAbortTransaction;
		public SwipeOrInsertStateArgs OwnArgs
		{
			get
			{
				return this._OwnArgs;
			}
			set
			{
				this._OwnArgs = value;
			}
		}
		private bool isAbortTransaction()
		{
			return this._IsAbortTransaction;
		}
		private void setIsAbortTransaction(bool value)
		{
			this._IsAbortTransaction = value;
		}
		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			CallBack.CloseIndicator();
			// The flag is true only for the first reply. Clearing it makes the reply to
			// ResetDevice take the finishing path below.
			if (this.isAbortTransaction())
			{
				base.CancelTimeout();
				this.setIsAbortTransaction(false);
				this.State = FlowStateResult.RequestState.WaitResponse;
				this.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.ResetDevice, null, null, (string)null));
				base.SetTimeout(MPIConstant.MPI_TIMEOUT_RESET_DEVICE);
				return;
			}
			base.CancelTimeout();
			FlowStateResult result = base.Result;
			if (this.OwnArgs.SendLog)
			{
				result.NextFlow = new SwipeOrInsertSendLog();
			}
			result.NextArgs = base.Args;
			result.Continuation = true;
			base.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}
		public override void Execute()
		{
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.SolicitedOrError;
			this.OwnArgs = (SwipeOrInsertStateArgs)base.Args;
			// The flag is set before Abort is written, so the first reply is always treated as the
			// abort reply.
			this.setIsAbortTransaction(true);
			CallBack.ShowIndicator(CoreMessage.GetMessage(CoreMessageType.MANAGER_TRANSACTION_CANCELING), false);
			this.State = FlowStateResult.RequestState.WaitResponse;
			this.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.Abort, null, null, (string)null));
			base.SetTimeout(MPIConstant.MPI_TIMEOUT_ABORT);
		}
	}
}
