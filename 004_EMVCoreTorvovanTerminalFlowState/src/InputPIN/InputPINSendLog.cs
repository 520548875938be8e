/*
 * Runs a chain of send-log steps as one flow state. Execute starts with a connect step or a
 * get-device step, and DidReceiveResult starts each NextFlow in turn until a step stops
 * continuing. If the chain ends after a send step, this flow continues with its own Args;
 * otherwise it reports the last step's state.
 */
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;
using EMVCore.TorvovanTerminal.FlowState.Common;

namespace EMVCore.TorvovanTerminal.FlowState.InputPIN
{
    public class InputPINSendLog : SendLogSendMPI
    {
        /// <summary>
        /// Created anew on each Execute and handed to the first step; later steps receive each
        /// result's NextArgs instead.
        /// </summary>
        public SendLogStateArgs _sendLogStateArgs;

        FlowState _currentStep = null;

        public InputPINSendLog()
        {

        }

        public FlowState CurrentFlow
        {
            get { return _currentStep; }
            set { _currentStep = value; }
        }

        public override void Execute()
        {
            
            _sendLogStateArgs = new SendLogStateArgs();

            FlowState step = null;
            // The connect step is skipped when the terminal is already connected.
            if (TorvovanManager.IsConnected())
            {
                step = new SendLogGetDevice();
            }
            else
            {
                step = new SendLogConnect();
            }
            TransactionStateArgs transactionState = ((InputPINStateArgs)Args).TransactionState;
            _sendLogStateArgs.TerminalSerial = transactionState.TerminalSerial;
            _sendLogStateArgs.TerminalIdentify = transactionState.TerminalIdentify;

            CurrentFlow = step;
            CurrentFlow.InitWithDelegate(DidReceiveResult, TorvovanManager, null, _sendLogStateArgs);
            CurrentFlow.Execute();

        }

        /// <summary>
        /// Each finished step's class name is passed to the next step as its predecessor.
        /// </summary>
        public void DidReceiveResult(FlowState flowState, FlowStateResult result)
        {
            CurrentFlow = null;
            if (result.IsContinuation)
            {

                if (result.NextFlow != null)
                {

                    FlowState target = result.NextFlow;
                    CurrentFlow = target.InitWithDelegate(DidReceiveResult, TorvovanManager, flowState.ClassName(), result.NextArgs);
                    CurrentFlow.Execute();
                }
                else
                {
                    // A chain that ends after a send step counts as success. A chain that ends on
                    // any other step passes that step's state up unchanged.
                    if (flowState is SendLogSendMPI || flowState is SendLogSend)//送信した。
                    {
                        SetNextStep();
                        RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
                    }
                    else
                    {
                        RaiseResultWithLastState(result.LastState);
                    }
                }
            }
            else //終わり
            {
                RaiseResultWithLastState(result.LastState);
            }
        }



        /// <summary>
        /// Marks this flow's result as continuing with the same Args and sets no NextFlow.
        /// </summary>
        void SetNextStep()
        {
            FlowStateResult nextResult = this.Result;
            nextResult.NextArgs = this.Args;
            nextResult.Continuation = true;
        }

    }
}
