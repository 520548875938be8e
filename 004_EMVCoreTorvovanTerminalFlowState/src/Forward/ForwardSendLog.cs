/*
 * Runs the chain of send-log child flows for the forward process and reports a single result back
 * to its own parent. Execute starts with a device-get flow when already connected, or a connect
 * flow otherwise. It gives that first child fresh SendLogStateArgs holding the terminal serial and
 * identify copied from the incoming ForwardStateArgs. Every child is started with DidReceiveResult
 * as its callback, so each result returns here. DidReceiveResult then either reports an error,
 * finishes the chain, or starts the next flow the child supplied.
 */
using System.Windows;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Common.Log;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;

namespace EMVCore.TorvovanTerminal.FlowState.Forward
{
    /// <summary>
    /// Arguments handed to ForwardSendLog; Execute casts its Args to this type and reads only
    /// TransactionState from it.
    /// </summary>
    public class ForwardStateArgs
    {
        public enum ForwardFlowType : uint
        {
            /// <summary>
            /// モニタリング
            /// </summary>
            Monitoring,

            /// <summary>
            /// 履歴送信
            /// </summary>
            SendLog
        }

        private ForwardFlowType flowType;
        private TransactionStateArgs transactionState;

        public ForwardFlowType FlowType
        {
            get { return flowType; }
            set { flowType = value; }
        }
        public TransactionStateArgs TransactionState
        {
            get { return transactionState; }
            set { transactionState = value; }
        }
    }

    public class ForwardSendLog : SendLogSendMPI
    {
        /// <summary>
        /// Recreated on every Execute and given only to the first child; later children receive
        /// whatever NextArgs their predecessor returns.
        /// </summary>
        public SendLogStateArgs OwnArgs;
        /// <summary>
        /// Holds the child flow that is running; it is set to null as soon as a result arrives and
        /// stays null once the chain ends.
        /// </summary>
        private FlowState currentFlow;

        public ForwardSendLog()
        {
        }

        public FlowState CurrentFlow
        {
            get { return currentFlow; }
            set { currentFlow = value; }
        }

        public override void Execute()
        {
            OwnArgs = new SendLogStateArgs();
            FlowState flow = null;
            if (TorvovanManager.IsConnected())
            {
                /// すでに接続済みの場合は、机ID取得
                flow = new SendLogGetDevice();
            }
            else
            {
                /// 履歴送信
                flow = new SendLogConnect();
            }

            // 引数情報設定
            ForwardStateArgs orgArgs = (ForwardStateArgs)Args;
            // The cast throws InvalidCastException if Args is not a ForwardStateArgs; only the
            // serial and identify are carried over.
            TransactionStateArgs orgTransArgs = orgArgs.TransactionState;
            OwnArgs.TerminalSerial = orgTransArgs.TerminalSerial;
            OwnArgs.TerminalIdentify = orgTransArgs.TerminalIdentify;

            // The previous-class argument is null for the first child, whereas later children get
            // the class name of the flow before them.
            CurrentFlow = flow.InitWithDelegate(DidReceiveResult, TorvovanManager, null, OwnArgs);
            CurrentFlow.Execute();
        }

        /// <summary>
        /// 下位フローから結果受信
        /// </summary>
        /// <param name="FlowState">フロー状態</param>
        /// <param name="result">結果</param>
        public void DidReceiveResult(FlowState flowState, FlowStateResult result)
        {
            // Cleared first so the property no longer points at the child that has just reported.
            CurrentFlow = null;
            // The error check comes before the NextFlow check, so a non-continuing result ends the
            // chain even when it names a next flow.
            if (result.IsContinuation == false)
            {
                this.CurrentFlowDidError(flowState);
                return;
            }
            // A continuing result with no next flow means the chain has completed.
            if (result.NextFlow == null)
            {
                this.CurrentFlowDidFinished(flowState);
                return;
            }
            FlowState flow = result.NextFlow;
            // The next child receives the finished flow's class name and the NextArgs that flow
            // prepared.
            CurrentFlow = flow.InitWithDelegate(DidReceiveResult, TorvovanManager, flowState.ClassName(), result.NextArgs);
            CurrentFlow.Execute();
        }

        /// <summary>
        /// 子フロー終了時処理
        /// </summary>
        /// <param name="FlowState">フロー状態</param>
        protected void CurrentFlowDidError(FlowState flowState)
        {
           // The failing child's last state is passed up unchanged as this flow's own result.
           RaiseResultWithLastState(flowState.Result.LastState);
        }

        /// <summary>
        /// 子フロー終了時処理
        /// </summary>
        /// <param name="FlowState">フロー状態</param>
        protected void CurrentFlowDidFinished(FlowState flowState)
        {
            // The chain counts as a success only when it ends on a send step; the original Args
            // and Continuation are then reported with ReceivedResponse, and any other last child
            // passes its own last state through.
            if (flowState is SendLogSendMPI || flowState is SendLogSend)
            {
                FlowStateResult result = this.Result;

                // 引数情報設定
                result.NextArgs = Args;

                // 処理継続
                result.Continuation = true;
                RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
            }
            else
            {
                RaiseResultWithLastState(flowState.Result.LastState);
            }
        }
   }
}
