/*
 * Sends ResetDevice and reads the terminal's identity from the reply: its serial number, an MPI
 * version and an OS version. All three go into the shared PreSettlementStateArgs before the flow
 * moves to PreSettlementGetConfig. Execute selects solicited mode, sends the command and arms the
 * reset timeout. SolicitedResponseDidReceive accepts a reply only when all three values are
 * present and non-empty.
 */
using System;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Common;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementGetDevice : MPIFlowState
    {
        private PreSettlementStateArgs _args;

        public PreSettlementGetDevice()
        {

        }

        #region Properties
        private PreSettlementStateArgs Args
        {
            get { return _args; }
            set { _args = value; }
        }
        #endregion

        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            // Each of the three checks returns silently on a null or empty value, so a partial
            // reply leaves the reset timeout running.
            TLVObject responseData = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Interface_Device_Serial_tagber);
            string deviceSerial = (responseData == null) ? null : responseData.Data;
            if (deviceSerial == null || deviceSerial.Length == 0)
            {
                return;
            }

            responseData = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Version);
            string terminalMPIVersion = (responseData == null) ? null : responseData.Data;
            if (terminalMPIVersion == null || terminalMPIVersion.Length == 0)
            {
                return;
            }

            // Index 1 selects the second Version tag in the reply. The first Version tag is stored
            // as the MPI version and this second one as the OS version.
            responseData = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Version, 1);
            string terminalOSVersion = (responseData == null) ? null : responseData.Data;
            if (terminalOSVersion == null || terminalOSVersion.Length == 0)
            {
                return;
            }
            
            // The timeout is cleared first, then a pending cancel question is waited out, and a
            // confirmed cancel ends the state without raising a result.
            CancelTimeout();

            if (CancelStatus == FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }

            if (CancelStatus == FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            // The serial goes on TransactionState; later states read it for the HTTP time query
            // and for the RKI arguments.
            Args.TransactionState.TerminalSerial = deviceSerial;
            Args.TerminalMPIVersion = terminalMPIVersion;
            Args.TerminalOSVersion = terminalOSVersion;

            /* Continue */
            var result = Result;
            result.NextFlow = new PreSettlementGetConfig();
            result.NextArgs = Args;
            result.Continuation = true;

            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

            Args = (PreSettlementStateArgs)base.Args;

            State = FlowStateResult.RequestState.WaitResponse;

            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.ResetDevice));
            SetTimeout(MPIConstant.MPI_TIMEOUT_RESET_DEVICE);
        }
    }
}
