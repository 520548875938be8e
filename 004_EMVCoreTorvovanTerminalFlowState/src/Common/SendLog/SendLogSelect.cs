/*
 * Selects the log file on the device and learns its size. Execute sends a SelectFile command
 * naming the log file and arms a timeout. In the solicited response, the raw bytes of the size TLV
 * are turned into a hex string and then into an integer. That value is stored as LogFileSize, and
 * the flow moves on to SendLogRead with the same Args.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState.Common.SendLog
{
    public class SendLogSelect : SendLogSendMPI
    {
        private SendLogStateArgs ownArgs;

        private void SetOwnArgs(SendLogStateArgs args)
        {
            ownArgs = args;
        }

        private SendLogStateArgs GetOwnArgs()
        {
            return ownArgs;
        }

        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            TLVObject fileSizeTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.UNKNOWN_H);
            byte[] fileSize = (fileSizeTlv != null) ? fileSizeTlv.RawData : null;

            // A response that lacks the TLV, or has empty data, is ignored and the timeout keeps
            // running, so SendLogRead never starts with an unknown size.
            if (fileSize != null && fileSize.Length != 0)
            {
                GetOwnArgs().LogFileSize = BinaryUtil.IntWithHexString(BinaryUtil.HexStringWithBytes(fileSize));

                CancelTimeout();

                Result.NextFlow = new SendLogRead();
                Result.Continuation = true;
                Result.NextArgs = Args;

                RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
            }
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            SetOwnArgs((SendLogStateArgs)Args);
            State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.SelectFile, null, null, MPIConstant.MPI_LOG_FILE_NAME));
            SetTimeout(MPIConstant.MPI_TIMEOUT_SELECT_FILE);
        }
    }
}
