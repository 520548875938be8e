/*
 * Sends a reset-device command to the terminal during login and copies the serial number from the
 * reply into the LoginStateArgs it received. The reply handler honours a pending or confirmed
 * cancel, then continues with the same args object, and no next state is set here.
 */
using System;

using EMVCore.TorvovanTerminal;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Common;

namespace EMVCore.TorvovanTerminal.FlowState.Login
{
    public class LoginGetDevice : MPIFlowState
    {
        LoginStateArgs _args; // LoginGetDevice's Args

        public LoginGetDevice()
        { }

        #region MPIFlowState
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            // SerialNumber
            TLVObject serialNumberTLVObject = MPIUtil.TlvObjectForDictionary(
                response.Tlv, 
                TLVTag.Interface_Device_Serial_tagber);
            String serial = (serialNumberTLVObject == null) ? null : serialNumberTLVObject.Data;

            // A missing or empty serial leaves the reset timeout running and waits for another
            // reply.
            if (serial == null || serial.Length == 0) return;

            CancelTimeout();
            if (CancelStatus == FlowStateCancelStatus.WAIT) CancelStatusWait();
            if (CancelStatus == FlowStateCancelStatus.CANCEL) return;

            _args.TerminalSerial = serial;

            FlowStateResult result = Result;
            result.NextArgs = _args;

            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

            // Args must be a LoginStateArgs, because the cast throws InvalidCastException for any
            // other type.
            _args = (LoginStateArgs)Args;
            State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.ResetDevice));
            SetTimeout(MPIConstant.MPI_TIMEOUT_RESET_DEVICE);
        }
        #endregion
    }
}
