/*
 * Declares a flow state with only an empty constructor, so all of its behaviour comes from
 * MPIFlowState.
 */
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState.ApproveDecline;

namespace EMVCore.TorvovanTerminal.FlowState.InputPIN
{
    public class InputPINOfflineApprove : MPIFlowState
    {
        public InputPINOfflineApprove()
        {
        }
    }
}
