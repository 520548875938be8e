/*
 * Runs the send-log sub-flow during a settlement and reports one result to its own delegate.
 * Execute starts with SendLogGetDevice when the manager is connected, or SendLogConnect when it is
 * not. It passes fresh SendLogStateArgs carrying the terminal serial and identity from the
 * settlement's transaction state. DidReceiveResult chains each child's NextFlow, passing itself as
 * delegate and the previous flow's class name, until a child ends the chain.
 */
using EMVCore.AssemblyClass;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.LanSetting;
using EMVCore.TorvovanTerminal.FlowState.Common.Login;
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;
using EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert;
using EMVCore.Shift;
using EMVCore.Trace;
namespace EMVCore.TorvovanTerminal.FlowState.Settlement
{
	public class SettlementSendLog : SendLogSendMPI
	{
		private FlowState _CurrentFlow;
		private SendLogStateArgs _OwnArgs;
		public FlowState CurrentFlow
		{
			get
			{
				return this._CurrentFlow;
			}
			set
			{
				this._CurrentFlow = value;
			}
		}
		public SendLogStateArgs OwnArgs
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
		public override void Execute()
		{
			this.OwnArgs = new SendLogStateArgs();
			FlowState flowState = null;
			if (this.TorvovanManager.IsConnected())
			{
				flowState = new SendLogGetDevice();
			}
			else
			{
				flowState = new SendLogConnect();
			}
			TransactionStateArgs transactionState = ((SettlementStateArgs)base.Args).TransactionState;
			this.OwnArgs.TerminalSerial = transactionState.TerminalSerial;
			this.OwnArgs.TerminalIdentify = transactionState.TerminalIdentify;
			this.CurrentFlow = flowState.InitWithDelegate(new FlowState.DelegateDidReceiveResult(this.DidReceiveResult), this.TorvovanManager, null, OwnArgs);
			this.CurrentFlow.Execute();
		}
		public void DidReceiveResult(FlowState flowState, FlowStateResult result)
		{
			// The finished child is dropped before the next one is chosen.
			this.CurrentFlow = null;
			if (!result.IsContinuation)
			{
				base.RaiseResultWithLastState(result.LastState);
				return;
			}
			if (result.NextFlow == null)
			{
				// When a send step ends its continuation with no next flow, this flow reports
				// ReceivedResponse with a continuation result carrying its own Args. Any other
				// step's last state is passed up as it is.
				if (flowState is SendLogSendMPI || flowState is SendLogSend)
				{
					this.retrySendLog();
					base.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
					return;
				}
				base.RaiseResultWithLastState(result.LastState);
				return;
			}
			else
			{
				this.CurrentFlow = result.NextFlow;
				this.CurrentFlow.InitWithDelegate(new FlowState.DelegateDidReceiveResult(this.DidReceiveResult), this.TorvovanManager, flowState.ClassName(), result.NextArgs);
				this.CurrentFlow.Execute();
				return;
			}
		}
		/// <summary>
		/// Marks Result as continuing with this flow's settlement Args. The caller then raises it.
		/// </summary>
		private void retrySendLog()
		{
			FlowStateResult result = base.Result;
			result.NextArgs = base.Args;
			result.Continuation = true;
		}
	}
}
