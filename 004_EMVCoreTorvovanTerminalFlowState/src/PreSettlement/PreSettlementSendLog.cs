/*
 * Runs the pre-settlement log send as a chain of Common.SendLog sub-flows, with this class acting
 * as their delegate. Execute picks the first step: SendLogGetDevice if the manager is already
 * connected, otherwise SendLogConnect. It seeds a fresh SendLogStateArgs with the terminal serial
 * and identity taken from the pre-settlement transaction state. didReceiveResult then starts each
 * returned NextFlow in turn until a sub-flow ends the chain, and reports the outcome to this
 * flow's own delegate.
 */
namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
	public class PreSettlementSendLog : EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogSendMPI
	{
		/// <summary>
		/// The sub-flow now running; cleared in didReceiveResult before the next one is started.
		/// </summary>
		private FlowState currentFlow;
		private EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogStateArgs ownArgs;
		public PreSettlementSendLog()
		{
		}
		public FlowState CurrentFlow
		{
			get
			{
				return currentFlow;
			}
			set
			{
				currentFlow = value;
			}
		}
		public EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogStateArgs OwnArgs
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
		public override void Execute()
		{
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
			{
				CancelStatusWait();
			}
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
			{
				return;
			}
			OwnArgs = new EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogStateArgs();
			FlowState firstFlow = null;
			if (this.TorvovanManager.IsConnected())
			{
				firstFlow = new EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogGetDevice();
			}
			else
			{
				firstFlow = new EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogConnect();
			}
			// Args must be a PreSettlementStateArgs, or this cast throws.
			EMVCore.TorvovanTerminal.FlowState.Common.TransactionStateArgs transactionState = ((PreSettlementStateArgs)Args).TransactionState;
			OwnArgs.TerminalSerial = transactionState.TerminalSerial;
			OwnArgs.TerminalIdentify = transactionState.TerminalIdentify;
			CurrentFlow = firstFlow;
			// Passing didReceiveResult as the delegate routes the sub-flow's result back here; the
			// null previous-class name marks it as the first step of the chain.
			CurrentFlow.InitWithDelegate(new FlowState.DelegateDidReceiveResult(didReceiveResult), this.TorvovanManager, null, OwnArgs);
			CurrentFlow.Execute();
		}
		private void didReceiveResult(FlowState flow, FlowStateResult flowResult)
		{
			CurrentFlow = null;
			// A non-continuation result stops the chain and is passed up with the sub-flow's own
			// last state.
			if (!flowResult.IsContinuation)
			{
				RaiseResultWithLastState(flowResult.LastState);
				return;
			}
			if (flowResult.NextFlow == null)
			{
				// A chain that ends after a send step counts as success: clearResult makes this
				// flow continue with its own Args, and ReceivedResponse is reported whatever state
				// the send step gave.
				if (flow is EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogSendMPI || flow is EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogSend)
				{
					clearResult();
					RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
					return;
				}
				RaiseResultWithLastState(flowResult.LastState);
				return;
			}
			CurrentFlow = flowResult.NextFlow;
			// The finished flow's class name is handed to the next step as its predecessor.
			CurrentFlow.InitWithDelegate(new FlowState.DelegateDidReceiveResult(didReceiveResult), this.TorvovanManager, flow.ClassName(), flowResult.NextArgs);
			CurrentFlow.Execute();
		}
		private void clearResult()
		{
			// Sets only NextArgs and Continuation on Result; NextFlow is left as it was.
			FlowStateResult result = Result;
			result.NextArgs = Args;
			result.Continuation = true;
		}
	}
}
