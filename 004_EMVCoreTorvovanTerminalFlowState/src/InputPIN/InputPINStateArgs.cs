/*
 * Holds the settings for a PIN input flow: which flow type to run, which screen follows it, and
 * the transaction state it works on. All three are plain settable properties with no defaults
 * beyond the type defaults.
 */
using EMVCore.TorvovanTerminal.FlowState.Common;

namespace EMVCore.TorvovanTerminal.FlowState.InputPIN
{
    public class InputPINStateArgs
    {
        public InputPINStateArgs()
        { }

        public enum InputPINFlowType : uint
        {
            InputPIN, SendLog
        }

        public enum InputPINAfterType : uint
        {
            TopMenu, PreSettlement, Settlement, Sign, Receipt
        }

        public InputPINFlowType FlowType { get; set; }
        public InputPINAfterType AfterType { get; set; }
        public TransactionStateArgs TransactionState { get; set; }
    }
}
