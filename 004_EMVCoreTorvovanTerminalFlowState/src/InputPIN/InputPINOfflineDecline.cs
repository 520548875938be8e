/*
 * Declares a flow state that adds nothing but an empty constructor, so every behaviour comes from
 * MPIFlowState.
 */
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState.ApproveDecline;

namespace EMVCore.TorvovanTerminal.FlowState.InputPIN
{
    public class InputPINOfflineDecline : MPIFlowState
    {
        public InputPINOfflineDecline()
        {
           
        }
      
    }
}
