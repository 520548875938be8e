/*
 * Cancels a swipe-or-insert transaction on the device. If a transaction was started, Execute sends
 * Abort and the reply to it triggers ResetDevice; otherwise ResetDevice is sent straight away.
 * _IsAbortTransaction tells SolicitedResponseDidReceive which reply has arrived. After the reset
 * reply, it raises a continuation with the same Args, and it sets SwipeOrInsertSendLog as the next
 * flow when SendLog is set.
 */
using EMVCore.AssemblyClass;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.LanSetting;
using EMVCore.TorvovanTerminal.FlowState.Common.Login;
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;
using EMVCore.TorvovanTerminal.FlowState.Settlement;
using EMVCore.TorvovanTerminal.FlowState.Status;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Shift;
using EMVCore.Trace;
namespace EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert
{
	public class SwipeOrInsertAbortTransaction : MPIFlowState
	{
		private SwipeOrInsertStateArgs _OwnArgs;
		private bool _IsAbortTransaction;
		public SwipeOrInsertAbortTransaction()
		{
		}
		private void setOwnArgs(SwipeOrInsertStateArgs value)
		{
			this._OwnArgs = value;
		}
		private SwipeOrInsertStateArgs getOwnArgs()
		{
			return this._OwnArgs;
		}
		private void setIsAbortTransaction(bool value)
		{
			this._IsAbortTransaction = value;
		}
		private bool isAbortTransaction()
		{
			return this._IsAbortTransaction;
		}
		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			CallBack.CloseIndicator();
			// The first reply after an Abort clears the flag and sends ResetDevice under a new
			// timeout. Any solicited reply advances, whatever its status.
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
			// Without SendLog, NextFlow is left as Result already holds it.
			if (this.getOwnArgs().SendLog)
			{
				result.NextFlow = new SwipeOrInsertSendLog();
			}
			result.NextArgs = base.Args;
			result.Continuation = true;
			base.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}
		public override void Execute()
		{
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
			this.setOwnArgs((SwipeOrInsertStateArgs)base.Args);
			CallBack.ShowIndicator(CoreMessage.GetMessage(CoreMessageType.MANAGER_TRANSACTION_CANCELING), false);
			// A non-null StartTransaction means the device has a transaction open, so it must be
			// aborted before the reset.
			if (this.getOwnArgs().TransactionState.StartTransaction != null)
			{
				this.setIsAbortTransaction(true);
				this.State = FlowStateResult.RequestState.WaitResponse;
				this.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.Abort, null, null, (string)null));
				base.SetTimeout(MPIConstant.MPI_TIMEOUT_ABORT);
				return;
			}
			this.State = FlowStateResult.RequestState.WaitResponse;
			this.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.ResetDevice, null, null, (string)null));
			base.SetTimeout(MPIConstant.MPI_TIMEOUT_RESET_DEVICE);
		}
	}
}
