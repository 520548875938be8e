/*
 * Runs the RKI sub-flow as part of the terminal-status path and reports back to its own caller as
 * a single flow state. Execute starts RKIInitialize with RKIStateArgs that carry the terminal
 * serial. DidReceiveResult drives each following sub-state, initialising the next flow it is
 * handed with the previous state's class name. The chain counts as successful only when it ends
 * after RKIImport; any other ending is an Error, and a non-continuation result passes its
 * LastState up unchanged.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.RKI;
using EMVCore.TorvovanTerminal.TorvovanManager;

namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.Update
{
    public class TerminalStatusRKI : MPIFlowState
    {
        #region Properties
        private TerminalStatusStateArgs LocalArgs { get; set; }
        private FlowState FlowState { get; set; }
        private RKIStateArgs RKIArgs { get; set; }

        #endregion

        #region Overridden methods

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

            LocalArgs = (TerminalStatusStateArgs)Args;
            RKIArgs = new RKIStateArgs();
            RKIArgs.FlowType = RKIStateArgs.RKIFlowType.TerminalStatus;
            RKIArgs.TerminalSerial = LocalArgs.TerminalSerial;
            // The sub-flow reports to DidReceiveResult rather than to this state's own delegate,
            // so every sub-state result comes back here first.
            FlowState = new RKIInitialize().InitWithDelegate(DidReceiveResult, TorvovanManager, null, RKIArgs) as FlowState; FlowState.Execute();

        }

        #endregion

        #region Flow state callback methods

        /// <summary>
        /// Handles the result of a sub flow.
        /// </summary>
        /// <param name="flowState">Flow state.</param>
        /// <param name="result">Result.</param>
        public void DidReceiveResult(FlowState flowState, FlowStateResult result)
        {
            // Cleared first so that the property only ever holds the sub-state that is still
            // running.
            FlowState = null;



            if (!result.IsContinuation)
            {
                State = result.LastState;
                RaiseResult();
                return;
            }

            // If next flow is null.
            if (result.NextFlow == null)
            {

                // An ending with no next flow is treated as success only if the last sub-state was
                // RKIImport.
                if (flowState.GetType() == typeof(EMVCore.TorvovanTerminal.FlowState.Common.RKI.RKIImport))
                {
                    State = FlowStateResult.RequestState.ReceivedResponse;
                    PerformNextFlow();
                    RaiseResult();
                    return;

                }
                State = FlowStateResult.RequestState.Error;
                RaiseResult(); return;
            }

            // Check flow.
            FlowState = result.NextFlow.InitWithDelegate(DidReceiveResult, TorvovanManager, flowState.ClassName(), result.NextArgs) as FlowState;
            FlowState.Execute();
        }

        #endregion

        #region Methods

        /// <summary>
        /// Continues with the same Args; NextFlow is left as Result already holds it.
        /// </summary>
        private void PerformNextFlow()
        {
            Result.NextArgs = Args;
            Result.Continuation = true;
        }
        #endregion
    }
}
