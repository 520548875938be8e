/*
 * Checks the terminal's P2PE status and routes to PreSettlementRKI when the status bit checked
 * below is clear. Execute shows a cancellable indicator. If NeedsRKI is already set on the args,
 * it skips the query and moves on at once; otherwise it sends the P2PE status command. When the
 * bit is clear, an admin run sets NeedsRKI, while any other run shows a message, closes the
 * session and returns to the terminal screen. DidReceiveP2PEStatus then continues with the same
 * args and sets PreSettlementRKI as the next state only when NeedsRKI is true.
 */
using System;

using EMVCore.TorvovanTerminal;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.Common;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementCheckP2PE : MPIFlowState
    {
        private PreSettlementStateArgs _args;

        public PreSettlementCheckP2PE()
        {}

        private PreSettlementStateArgs StateArgs()
        {
            return _args;
        }

        private void SetStateArgs(PreSettlementStateArgs value)
        {
            _args = value;
        }

        #region MPIFlowState
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            TLVObject p2peStatusTLVObject = 
                MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.P2PE_Status);
            Byte[] p2peStatus = 
                (p2peStatusTLVObject == null) ? null : p2peStatusTLVObject.RawData;

            // A missing or empty status leaves the timeout running.
            if (p2peStatus == null || p2peStatus.Length == 0)
            {
                return;
            }

            CancelTimeout();
            if (CancelStatus == FlowStateCancelStatus.WAIT) CancelStatusWait();
            if (CancelStatus == FlowStateCancelStatus.CANCEL) return;

            //bit3 1 Date Were Injected. RKI is not needed
            if ((BinaryUtil.ByteWithBytes(p2peStatus) & (1 << 2)) != (1 << 2))
            {
                // Only an admin run may continue to RKI. Any other run stops the pre-settlement
                // here.
                if (CallBack.IsRunAdmin())
                {
                    StateArgs().NeedsRKI = true;
                }
                else
                {
                    CallBack.CloseIndicator();
                    ShowMessages.ShowMessage(
                        CoreMessage.GetMessage("다운로드에 실패하였습니다. Admin 메뉴로 다시 진행해 주세요."),
                        CoreMessage.GetMessage("Admin 메뉴"), 
                        System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Asterisk);
                    CancelTimeout();
                    TorvovanManager.CloseSession();
                    CallBack.BackToTerminal();
                    return;
                }
            }
            
            DidReceiveP2PEStatus();
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

            SetStateArgs((PreSettlementStateArgs)Args);

            CallBack.ShowIndicator(CoreMessage.GetMessage("MsgShowDeviceConnect"), CancelProcessingP2PE);

            // No status command is sent and no timeout is started on this path.
            if (StateArgs().NeedsRKI)
            {
                DidReceiveP2PEStatus();
                return;
            }
            State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.P2PEStatus));
            SetTimeout(MPIConstant.MPI_TIMEOUT_P2PE_STATUS);
        }

        private void DidReceiveP2PEStatus()
        {
            FlowStateResult result = Result;
            // When NeedsRKI is false, NextFlow keeps whatever Result already holds.
            if (StateArgs().NeedsRKI)
            {
                result.NextFlow = new PreSettlementRKI();
            }
            result.NextArgs = StateArgs();

            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        /// <summary>
        /// OK sets CANCEL, closes the session and returns to the terminal screen. Any other answer
        /// clears the cancel and shows the indicator again with this same handler.
        /// </summary>
        private void CancelProcessingP2PE()
        {
            CancelStatus = FlowStateCancelStatus.WAIT;
            CancelTimeout();

            CallBack.CloseIndicator();
            System.Windows.MessageBoxResult resultValue = 
                ShowMessages.ShowMessage(CoreMessage.GetMessage("MsgAsk"), 
                CoreMessage.GetMessage("MsgAskTransCancel"), 
                System.Windows.MessageBoxButton.OKCancel);
            if (resultValue == System.Windows.MessageBoxResult.OK)
            {
                // DEVICE CANCEL
                CancelStatus = FlowStateCancelStatus.CANCEL;
                TorvovanManager.CloseSession();
                CallBack.BackToTerminal();
            }
            else
            {
                CancelStatus = FlowStateCancelStatus.NONE;
                CallBack.ShowIndicator(
                    CoreMessage.GetMessage("MsgShowDeviceConnect"), 
                    CancelProcessingP2PE);
            }
        }
        #endregion
    }
}
