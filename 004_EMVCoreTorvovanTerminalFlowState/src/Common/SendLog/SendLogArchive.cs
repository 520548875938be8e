/*
 * Asks the terminal to archive its system log and, once any solicited response arrives, passes the
 * same args to SendLogSelect. Execute switches to solicited responses, sends the SystemLog command
 * and arms the archive timeout.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System.Windows;

namespace EMVCore.TorvovanTerminal.FlowState.Common.SendLog
{
    public class SendLogArchive : SendLogSendMPI
    {
        SendLogStateArgs sendLogStateArgs;
        
        //Flow instance
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            // The response body is not inspected, so any answer counts as success; the timeout
            // armed in Execute is cancelled first.
            CancelTimeout();

            FlowStateResult result = this.Result;
            result.NextFlow = new SendLogSelect();
            result.Continuation = true;
            result.NextArgs = this.Args;

            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
         }
        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            
            sendLogStateArgs = (SendLogStateArgs)Args;
            State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.SystemLog));
            SetTimeout(MPIConstant.MPI_TIMEOUT_ARCHIVE_LOG);
        }
        
        //getter setter
        private void SetSendLogArgs(SendLogStateArgs value) {
            sendLogStateArgs = value;
        }
        private SendLogStateArgs SendLogArgs() {
            return sendLogStateArgs;
        }
    }
}
