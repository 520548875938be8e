/*
 * Reads the log file from the device in chunks. Execute takes the size recorded by the select
 * step, clears the buffer and sends the first read-binary command. Each solicited response appends
 * its body and moves the read offset forward by the chunk length that the command builder
 * reported. It then either sends the next read or, once the offset reaches the size, stores the
 * bytes in LogFile. Finally it passes the same Args to a state created by assembly lookup.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.AssemblyClass;
using System.Linq;

namespace EMVCore.TorvovanTerminal.FlowState.Common.SendLog
{
    public class SendLogRead : SendLogSendMPI
    {
        /// <summary>
        /// Chunk length of the last read command, written back by ReadBinaryCommandWithFileSize
        /// through ref and added to readSize when that command's response arrives.
        /// </summary>
        private uint readLength;
        private SendLogStateArgs ownArgs;
        private byte[] logData;
        private uint fileSize;
        private uint readSize;

        private void SetOwnArgs(SendLogStateArgs args)
        {
            ownArgs = args;
        }

        private SendLogStateArgs GetOwnArgs()
        {
            return ownArgs;
        }

        private void SetLogData(byte[] log)
        {
            logData = log;
        }

        private byte[] GetLogData()
        {
            return logData;
        }

        private void SetFileSize(uint size)
        {
            fileSize = size;
        }

        private uint GetFileSize()
        {
            return fileSize;
        }

        private void SetReadSize(uint size)
        {
            readSize = size;
        }

        private uint GetReadSize()
        {
            return readSize;
        }

        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            CancelTimeout();
            State = FlowStateResult.RequestState.ReceivedResponse;
            SetLogData(GetLogData() == null ? response.Body : GetLogData().Concat(response.Body).ToArray());
            SetReadSize(GetReadSize() + readLength);
            // The loop ends when the offset meets or passes the size. With a size of 300 and
            // reported chunks of 256 and then 44, the offset goes 256 (send another read) and then
            // 300 (hand off).
            if (GetFileSize() <= GetReadSize())
            {
                TransitionNextFlow();
            }
            else
            {
                SendReadBinary();
            }
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            SetOwnArgs((SendLogStateArgs)Args);
            SetLogData(null);
            SetFileSize(GetOwnArgs().LogFileSize);
            SendReadBinary();
        }

        private void SendReadBinary()
        {
            State = FlowStateResult.RequestState.WaitResponse;
            // The builder gets the total size and the current offset, so each command asks for the
            // next part of the file.
            TorvovanManager.WriteData(MPIUtil.ReadBinaryCommandWithFileSize(GetFileSize(), GetReadSize(), ref readLength));
            SetTimeout(MPIConstant.MPI_TIMEOUT_READ_BINARY);
        }

        public void TransitionNextFlow()
        {
            GetOwnArgs().LogFile = GetLogData();
            // The buffer is dropped after it is handed to LogFile, so this state keeps no
            // reference of its own.
            SetLogData(null);
            AssemblyParameters assemblyIdentify = this.GetAssemblyIdentify("SendLogSendResult64");
            Result.NextFlow = AssemblyInfo.CreateInstance(assemblyIdentify);
            Result.NextArgs = Args;
            Result.Continuation = true;
            RaiseResult();
        }
    }
}
