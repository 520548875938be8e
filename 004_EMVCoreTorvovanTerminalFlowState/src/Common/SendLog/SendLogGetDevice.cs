/*
 * Gets the terminal's device serial before the log is archived. Execute casts Args to
 * SendLogStateArgs. If a serial is already present, it moves straight on to SendLogArchive.
 * Otherwise it sends a ResetDevice command and arms a timeout. The solicited response then
 * supplies the serial from its TLV, which is stored before the flow moves on with the same Args. A
 * separate handler asks the user to confirm a cancel and closes the session when they do.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System.Windows;

namespace EMVCore.TorvovanTerminal.FlowState.Common.SendLog
{
    public class SendLogGetDevice : SendLogSendMPI
    {
        private SendLogStateArgs ownArgs;

        public SendLogStateArgs OwnArgs
        {
            get
            {
                return ownArgs;
            }
            set
            {
                ownArgs = value;
            }
        }

        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            TLVObject serialTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Interface_Device_Serial_tagber);
            string terminalSerial = (serialTlv != null) ? serialTlv.Data : null;

            // A response without a non-empty serial returns early and leaves the timeout armed, so
            // the state keeps waiting for a later response or for the timeout.
            if (terminalSerial == null || terminalSerial.Length == 0)
            {
                return;
            }

            // The timeout is cancelled only once a usable serial has arrived.
            CancelTimeout();
            OwnArgs.TerminalSerial = terminalSerial;

            // Args is passed on rather than OwnArgs; after Execute's cast both refer to the same
            // object, so the stored serial travels with it.
            Result.NextFlow = new SendLogArchive();
            Result.NextArgs = Args;
            Result.Continuation = true;

            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        public override void Execute()
        {
            CallBack.ShowIndicator(CoreMessage.GetMessage("CANCEL_LOG"), false);
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            // OwnArgs must be set here, before any response arrives, because
            // SolicitedResponseDidReceive writes the serial through it.
            OwnArgs = (SendLogStateArgs)Args;

            // A serial left over from an earlier pass skips the device reset entirely and still
            // reports ReceivedResponse.
            if (!string.IsNullOrEmpty(OwnArgs.TerminalSerial))
            {
                Result.NextFlow = new SendLogArchive();
                Result.NextArgs = Args;
                Result.Continuation = true;

                RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
            }
            else
            {
                State = FlowStateResult.RequestState.WaitResponse;
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.ResetDevice));
                SetTimeout(MPIConstant.MPI_TIMEOUT_RESET_DEVICE);
            }
        }

        private void OnCancelProcessing()
        {
            // The status stays WAIT while the confirm dialog is open. OK turns it into CANCEL,
            // closes the session and returns to the terminal screen. Any other answer resets it to
            // NONE and reopens the indicator with this handler registered again.
            FlowState.CancelStatus = FlowState.FlowStateCancelStatus.WAIT;
            CancelTimeout();

            CallBack.CloseIndicator();
            if (ShowMessages.ShowMessage(CoreMessage.GetMessage("CONFIRM_CANCEL"), CoreMessage.GetMessage("CONFIRM_CANCEL_INFO"), MessageBoxButton.OKCancel) == MessageBoxResult.OK)
            {
                FlowState.CancelStatus = FlowState.FlowStateCancelStatus.CANCEL;
                this.TorvovanManager.CloseSession();
                CallBack.BackToTerminal();
                return;
            }
            else
            {
                FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;
                CallBack.ShowIndicator(CoreMessage.GetMessage("CANCEL_LOG"), new CallBack.CallCancelProcessingDelegate(OnCancelProcessing));
            }
        }
    }
}
