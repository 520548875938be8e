/*
 * Base for terminal flow states. It registers this state's solicited and unsolicited handlers with
 * the EAManager and filters each response before a subclass sees it. A response reaches the
 * virtual handler only while State is WaitResponse, and only if it succeeded or the manager's
 * receive mode lets errors of that kind through. Otherwise State becomes Error and the result is
 * raised. Every raised result also cancels the pending timeout.
 */
using System;

using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState
{
    public class MPIFlowState : FlowState
    { 
        public MPIFlowState() : base()
        {}

        /// <summary>
        /// Base initialisation runs first, and then both callbacks are set on the returned flow's
        /// manager, pointing at this instance.
        /// </summary>
        public override FlowState InitWithDelegate(DelegateDidReceiveResult method, EAManager manager, String strFlowName, Object objArgs)
        {
            FlowState flow = base.InitWithDelegate(method, manager, strFlowName, objArgs);
            flow.TorvovanManager.SetSolicitedResponseDidReceive(SolicitedResponseDidReceive);
            flow.TorvovanManager.SetUnSolicitedResponseDidReceive(UnSolicitedResponseDidReceive);

            return flow;
        }

        public void SolicitedResponseDidReceive(EAManager manager, ResponseData response)
        {
            if (State != FlowStateResult.RequestState.WaitResponse)
            {
                return;
            }

            // SolicitedOrError and NoneOrError pass failed responses to the subclass, which must
            // then check them itself. In any other mode, a failed solicited response ends the
            // state as Error.
            if (manager.receiveResponseType == EAManager.ReceiveResponseType.SolicitedOrError
             || manager.receiveResponseType == EAManager.ReceiveResponseType.NoneOrError
             || response.IsSuccess())
            {
                SolicitedResponseDidReceive(response);
            }
            else
            {
                State = FlowStateResult.RequestState.Error;
                RaiseResult();
            }
        }

        public void UnSolicitedResponseDidReceive(EAManager manager, ResponseData response)
        {
            if (State != FlowStateResult.RequestState.WaitResponse)
            {
                return;
            }

            // The same filter applies to unsolicited responses, with UnsolicitedOrError in place
            // of SolicitedOrError.
            if (manager.receiveResponseType == EAManager.ReceiveResponseType.UnsolicitedOrError
             || manager.receiveResponseType == EAManager.ReceiveResponseType.NoneOrError
             || response.IsSuccess())
            {

                UnSolicitedResponseDidReceive(response);
            }
            else
            {
                State = FlowStateResult.RequestState.Error;
                RaiseResult();
            }
        }

        // inherit
        public virtual void SolicitedResponseDidReceive(ResponseData response)
        {
        }

        // inherit
        public virtual void UnSolicitedResponseDidReceive(ResponseData response)
        {
        }

        /// <summary>
        /// The timeout is cancelled before reporting so it cannot fire after the state has already
        /// raised its result.
        /// </summary>
        public override void RaiseResult()
        {
            CancelTimeout();
            base.RaiseResult();
        }
    }
}
