/*
 * Mutable holder of settings for a swipe-or-insert step: two enum selectors, a send-log flag, a
 * transaction state and two free-form strings, all read and written through plain properties with
 * no checks.
 */
using EMVCore.TorvovanTerminal.FlowState.Common;

namespace EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert
{
    public class SwipeOrInsertStateArgs
    {
        /// <summary>
        /// Sets nothing, so a new instance has FlowType Settlement and AfterType TopMenu (both
        /// value 0) and SendLog false.
        /// </summary>
        public SwipeOrInsertStateArgs() { }
        /// <summary>
        /// Values are fixed explicitly on a uint base, so a cast to or from a stored number keeps
        /// its meaning. A cast from an unlisted number still yields an unnamed value.
        /// </summary>
        public enum SwipeOrInsertFlowTypes : uint
        {
            Settlement = 0,
            Cancel = 1,
            SendLog = 2
        }
        public enum SwipeOrInsertAfterTypes : uint
        {
            TopMenu = 0,
            PreSettlement = 1,
            SwipeOrInsert = 2,
            Forward = 3,
            NoSettlement = 4
        }
        private SwipeOrInsertFlowTypes _flowType;
        private SwipeOrInsertAfterTypes _afterType;
        private bool _sendLog;
        private TransactionStateArgs _transactionState;
        private string payMethod;
        private string payTimes;
        public SwipeOrInsertFlowTypes FlowType
        {
            get { return _flowType; }
            set { _flowType = value; }
        }

        public SwipeOrInsertAfterTypes AfterType
        {
            get { return _afterType; }
            set { _afterType = value; }
        }

        public bool SendLog
        {
            get { return _sendLog; }
            set { _sendLog = value; }
        }
        public TransactionStateArgs TransactionState
        {
            get { return _transactionState; }
            set { _transactionState = value; }
        }
        /// <summary>
        /// Both strings are stored exactly as given, and null or empty values are accepted.
        /// </summary>
        public string PayMethod { get => payMethod; set => payMethod = value; }
        public string PayTimes { get => payTimes; set => payTimes = value; }
    }
}
