namespace EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert
{
    /// <summary>
    /// The step after a card read that the reader wants a PIN for: it ends the card-read chain so
    /// that the caller goes on to PIN input with the same args.
    /// </summary>
    public class SwipeOrInsertInputPW : FlowState
    {
        public override void Execute()
        {
            FlowStateResult result = Result;
            result.NextFlow = null;
            result.NextArgs = Args;
            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }
    }
}
