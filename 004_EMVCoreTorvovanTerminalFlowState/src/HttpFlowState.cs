/*
 * Flow state that carries an HttpCommunication instance for subclasses and passes a cancel to the
 * base only when CanRaiseCancel allows it.
 */
using EMVCore.TorvovanTerminal.Others.Http;

namespace EMVCore.TorvovanTerminal.FlowState
{
    public class HttpFlowState : FlowState
    {
        private HttpCommunication httpComm;

        public HttpCommunication Http
        {
            get { return httpComm; }
            set { httpComm = value; }
        }

        public void RaiseCancel()
        {
            if (!CanRaiseCancel())
            {
                return;
            }
            base.RaiseCancel();
        }
    }
}
