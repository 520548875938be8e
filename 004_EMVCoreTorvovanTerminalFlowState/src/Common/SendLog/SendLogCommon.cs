/*
 * Declares the shared base types and the argument carrier for the log-upload flow. SendLogSend
 * extends HttpFlowState and SendLogSendMPI extends MPIFlowState, and neither adds members.
 * SendLogStateArgs holds the values that the log states fill in, one after another.
 */
namespace EMVCore.TorvovanTerminal.FlowState.Common.SendLog
{
    public class SendLogSend : HttpFlowState
    {

    }

    public class SendLogSendMPI : MPIFlowState
    {

    }

    /// <summary>
    /// One instance is passed on as Args from state to state. SendLogGetDevice fills
    /// TerminalSerial, SendLogSelect fills LogFileSize and SendLogRead fills LogFile.
    /// </summary>
    public class SendLogStateArgs
    {
        private string terminalIdentify;
        private string terminalSerial;
        private uint logFileSize;
        private byte[] logFile;

        public string TerminalIdentify
        {
            get
            {
                return terminalIdentify;
            }
            set
            {
                terminalIdentify = value;
            }
        }

        public string TerminalSerial
        {
            get
            {
                return terminalSerial;
            }
            set
            {
                terminalSerial = value;
            }
        }

        public uint LogFileSize
        {
            get
            {
                return logFileSize;
            }
            set
            {
                logFileSize = value;
            }
        }

        public byte[] LogFile
        {
            get
            {
                return logFile;
            }
            set
            {
                logFile = value;
            }
        }
    }
}
