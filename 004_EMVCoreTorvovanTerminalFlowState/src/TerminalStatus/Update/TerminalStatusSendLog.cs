/*
 * Sends the reader's logs as a sub-flow within the terminal-status path and reports back as a
 * single flow state. Execute builds SendLogStateArgs from the terminal serial and identifier, and
 * starts with SendLogGetDevice when a connection already exists, or SendLogConnect otherwise.
 * DidReceiveResult then initialises and runs each next state it is handed. The chain succeeds only
 * when it ends after SendLogSendMPI or SendLogSend, and this state then continues with its own
 * Args.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;
using EMVCore.TorvovanTerminal.TorvovanManager;

namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.Update
{
    public class TerminalStatusSendLog : SendLogSendMPI
    {
        private TerminalStatusStateArgs LocalArgs { get; set; }
        public FlowState CurrentFlow { get; set; }
        public SendLogStateArgs LogArgs { get; set; }
        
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
            LogArgs = new SendLogStateArgs();
            FlowState connectFlow = null;
            if (TorvovanManager.IsConnected())
            {
                connectFlow = new SendLogGetDevice();
            }
            else
            {

                connectFlow = new SendLogConnect();
            }
            LocalArgs = (TerminalStatusStateArgs)Args;
            LogArgs.TerminalSerial = LocalArgs.TerminalSerial;
            LogArgs.TerminalIdentify = LocalArgs.TerminalIdentify;
            CurrentFlow = connectFlow;
            CurrentFlow.InitWithDelegate(DidReceiveResult, TorvovanManager, null, LogArgs);
            CurrentFlow.Execute();
        }


        private void DidReceiveResult(FlowState flowState, FlowStateResult result)
        {
            // Cleared first so that CurrentFlow only holds a sub-state that is still running. A
            // non-continuation result, or an ending after any other state, passes its LastState up
            // unchanged.
            CurrentFlow = null;
            if (!result.IsContinuation)
            {
                RaiseResultWithLastState(result.LastState);
                return;
            }
            // If next flow is null.
            if (result.NextFlow == null)
            {

                if (flowState is SendLogSendMPI || flowState is SendLogSend)
                {
                    PerformNextFlow();
                    RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
                    return;
                }
                RaiseResultWithLastState(result.LastState);
                return;
            }
            // Check flow.
            CurrentFlow = result.NextFlow;
            // The finished state's class name is passed on so that the next sub-state knows which
            // state preceded it.
            CurrentFlow.InitWithDelegate(DidReceiveResult, TorvovanManager, flowState.ClassName(), result.NextArgs);
            CurrentFlow.Execute();
        }

        /// <summary>
        /// NextFlow is left as Result already holds it; only the args and the continuation flag are
        /// set.
        /// </summary>
        private void PerformNextFlow()
        {
            Result.NextArgs = Args;
            Result.Continuation = true;
        }
    }
}
