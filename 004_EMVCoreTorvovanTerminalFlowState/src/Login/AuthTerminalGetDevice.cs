/*
 * Resets the connected terminal and stores the serial number from its reply in the
 * AuthTerminalStateArgs it receives. Execute selects solicited responses, enters WaitResponse,
 * sends the reset-device command and starts the reset timeout. The reply handler reads the serial
 * tag, honours a pending or confirmed cancel, and continues the flow with the same args object. No
 * new next state is set here.
 */
using System;

using EMVCore.TorvovanTerminal;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Common;

namespace EMVCore.TorvovanTerminal.FlowState.Login
{
    public class AuthTerminalGetDevice : MPIFlowState
    {
        private AuthTerminalStateArgs _args;

        public AuthTerminalGetDevice()
        { }

        private void SetArgs(AuthTerminalStateArgs value)
        {
            _args = value;
        }

        private AuthTerminalStateArgs Agrs()
        {
            return _args;
        }

        #region MPIFlowState
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            // SerialNumber
            TLVObject serialNumberTLVObject = MPIUtil.TlvObjectForDictionary(
                response.Tlv, 
                TLVTag.Interface_Device_Serial_tagber);
            String serial = (serialNumberTLVObject == null)
                ? null
                : serialNumberTLVObject.Data;

            // A reply whose serial is missing or empty is ignored and the timeout keeps running,
            // so a later reply can still complete the state.
            if (serial == null || serial.Length == 0) return;

            CancelTimeout();
            if (CancelStatus == FlowStateCancelStatus.WAIT) CancelStatusWait();
            if (CancelStatus == FlowStateCancelStatus.CANCEL) return;

            Agrs().TerminalSerial = serial;
            
            FlowStateResult result = Result;
            result.NextArgs = Agrs();

            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

            // Args must be an AuthTerminalStateArgs, because a cast of any other type throws
            // InvalidCastException here.
            SetArgs((AuthTerminalStateArgs)Args);
            State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.ResetDevice));
            SetTimeout(MPIConstant.MPI_TIMEOUT_RESET_DEVICE);
        }
        #endregion
    }
}
