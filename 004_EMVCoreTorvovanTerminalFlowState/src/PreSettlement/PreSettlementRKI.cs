/*
 * Runs the RKI sub-flow inside the pre-settlement flow and reports back as a single state. Execute
 * builds RKIStateArgs with the PreSettlement flow type and the terminal serial, then starts
 * RKIInitialize with DidReceiveResult as its delegate. Each continuation result starts the next
 * RKI state in the same way. The sub-flow succeeds only when the state that returns no next flow
 * is RKIImport. Any other ending is raised as an Error, and a non-continuation result is passed up
 * with its own last state.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.RKI;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementRKI : MPIFlowState
    {
        private PreSettlementStateArgs _args;
        private FlowState _flowState;
        private RKIStateArgs RkiArgs;

        public PreSettlementRKI()
        {

        }

        #region Properties
        private PreSettlementStateArgs Args
        {
            get { return _args; }
            set { _args = value; }
        }
        private FlowState NextState
        {
            get { return _flowState; }
            set { _flowState = value; }
        }
        private EMVCore.TorvovanTerminal.FlowState.Common.RKI.RKIStateArgs FellowArgs
        {
            get { return RkiArgs; }
            set { RkiArgs = value; }
        }
        #endregion

        public override void Execute()
        {
            if (CancelStatus == FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }

            if (CancelStatus == FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            Args = (PreSettlementStateArgs)base.Args;
            FellowArgs = new RKIStateArgs();

            FellowArgs.FlowType = RKIStateArgs.RKIFlowType.PreSettlement;
            FellowArgs.TerminalSerial = Args.TransactionState.TerminalSerial;

            FlowState initial = new RKIInitialize();
            NextState = initial.InitWithDelegate(new FlowState.DelegateDidReceiveResult(this.DidReceiveResult), this.TorvovanManager, null, FellowArgs);
            NextState.Execute();
        }

        public void DidReceiveResult(FlowState flowState, FlowStateResult result)
        {
            // NextState holds only the state currently running, so the finished one is released
            // before the result is examined.
            NextState = null;

            if (!result.IsContinuation)
            {
                Result.Treated = result.Treated;
                RaiseResultWithLastState(result.LastState);
                return;
            }

            if (result.NextFlow == null)
            {
                /* End RKI Tasks */
                if (flowState.GetType().Equals(typeof(RKIImport)))
                {
                    // Success is judged by the type of the final state, not by its result
                    // contents.
                    SetupResult();
                    RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
                    return;
                }
                else
                {
                    Result.Treated = result.Treated;
                    RaiseResultWithLastState(FlowStateResult.RequestState.Error);
                    return;
                }
            }
            else
            {
                FlowState nextFlow = result.NextFlow;
                // Each next state gets this object's DidReceiveResult, the finished state's class
                // name and the args it produced. The RKI args therefore move from state to state
                // without touching the pre-settlement Args.
                NextState = nextFlow.InitWithDelegate(new FlowState.DelegateDidReceiveResult(this.DidReceiveResult), this.TorvovanManager, flowState.ClassName(), result.NextArgs);
                NextState.Execute();
            }
        }
        /// <summary>
        /// Marks a continuation that carries the pre-settlement Args. NextFlow is not assigned
        /// here, so the parent sees whatever Result already holds.
        /// </summary>
        private void SetupResult()
        {
            FlowStateResult result = Result;

            result.NextArgs = Args;

            result.Continuation = true;
        }
    }
}
