/*
 * Reads the terminal battery level before pre-settlement and decides whether to go on to
 * PreSettlementGetDevice. Execute sends the battery-status command and starts its timeout. The
 * reply's level is compared with two borders from MPIConstant. At or below the error border, the
 * user is told and the result is marked Treated. Between the borders, a warning is shown and the
 * flow then continues. Above the warning border, it continues without a dialog. A cancel from the
 * indicator can end the transaction and return to the terminal screen.
 */
using System;
using System.Windows;

using EMVCore.TorvovanTerminal;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.Common;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementCheckBattery : MPIFlowState
    {
        private PreSettlementStateArgs _args;
        /// <summary>
        /// Level decoded from the battery reply. It is kept so ResultWithCancelAlert can repeat the
        /// border check after the dialog closes.
        /// </summary>
        private UInt32 _batteryLevel;

        public PreSettlementCheckBattery()
        {}

        private PreSettlementStateArgs StateArgs()
        {
            return _args;
        }

        private void SetStateArgs(PreSettlementStateArgs value)
        {
            _args = value;
        }

        private UInt32 batteryLevel()
        {
            return _batteryLevel;
        }

        private void batteryLevel(UInt32 value)
        {
            _batteryLevel = value;
        }

        /// <summary>
        /// The stored level decides the outcome. A level at or below the error border marks the
        /// result Treated, and any higher level continues to PreSettlementGetDevice and reopens the
        /// indicator. For example, a level one above the error border continues.
        /// </summary>
        private void ResultWithCancelAlert(MessageBoxResult resultValue)
        {
            // A state that is already cancelled raises nothing further.
            if (State == FlowStateResult.RequestState.Cancel)
            {
                return;
            }

            if (batteryLevel() >= 0 && batteryLevel() <= (Double)MPIConstant.TERMINAL_BATTERY_ERROR_BORDER)
            {
                Result.Treated = true;
            }
            else
            {
                FlowStateResult result = Result;
                result.NextFlow = new PreSettlementGetDevice();
                result.NextArgs = StateArgs();

                result.Continuation = true;
                // The indicator is shown again because the warning path closed it before its
                // dialog.
                CallBack.ShowIndicator(CoreMessage.GetMessage("MsgShowDeviceConnect"), CancelProcessingGetLog);
            }
            RaiseResult();
        }

        #region MPIFlowState
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            // The level is read from the UNKNOWN_L tag. If that tag is absent or empty, the
            // timeout keeps running and a later reply can still be handled.
            TLVObject batteryTLVObject = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.UNKNOWN_L);
            Byte[] batteryBytes = (batteryTLVObject == null) ? null : batteryTLVObject.RawData;

            if (batteryBytes == null || batteryBytes.Length == 0)
            {
                return;
            }
            CancelTimeout();
            if (CancelStatus == FlowStateCancelStatus.WAIT) CancelStatusWait();
            if (CancelStatus == FlowStateCancelStatus.CANCEL) return;

            // State is set before the dialogs, so the later RaiseResult reports a received
            // response.
            State = FlowStateResult.RequestState.ReceivedResponse;

            batteryLevel((UInt32)BinaryUtil.ByteWithBytes(batteryBytes));
            // The level falls into one of three bands. Up to and including the error border is an
            // error. From the next value up to and including the warning border is a warning.
            // Anything above the warning border needs no dialog.
            if (batteryLevel() >= 0 && batteryLevel() <= (Double)MPIConstant.TERMINAL_BATTERY_ERROR_BORDER)
            {
                // The modal dialog is shown with the indicator closed, and the dialog's return
                // value is passed straight to ResultWithCancelAlert.
                CallBack.CloseIndicator();
                ResultWithCancelAlert(ShowMessages.ShowMessage(
                    CoreMessage.GetMessage("MsgHintNoBattery"),
                    CoreMessage.GetMessage("MsgTitleNoBattery")));
            }
            else if (batteryLevel() >= ((Double)MPIConstant.TERMINAL_BATTERY_ERROR_BORDER + 1) 
                 && batteryLevel() <= (Double)MPIConstant.TERMINAL_BATTERY_WARNING_BORDER)
            {
                CallBack.CloseIndicator();
                ResultWithCancelAlert(ShowMessages.ShowMessage(
                    CoreMessage.GetMessage("MsgHintNoBatteryLowPower"),
                    CoreMessage.GetMessage("MsgTitleNoBatteryLowPower"),
                    MessageBoxImage.Exclamation));
            }
            else
            {
                FlowStateResult result = Result;
                result.NextFlow = new PreSettlementGetDevice();
                result.NextArgs = StateArgs();

                result.Continuation = true;
                RaiseResult();
            }
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

            SetStateArgs((PreSettlementStateArgs)Args);
            State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.BatteryStatus));
            SetTimeout(MPIConstant.MPI_TIMEOUT_BATTERY_STATUS);
        }

        /// <summary>
        /// OK marks CANCEL, closes the session and goes back to the terminal screen. Any other
        /// answer clears the cancel, restarts the battery timeout and shows the indicator again
        /// with this same handler.
        /// </summary>
        private void CancelProcessingGetLog()
        {
            CancelStatus = FlowStateCancelStatus.WAIT;
            CancelTimeout();

            CallBack.CloseIndicator();
            MessageBoxResult resultValue = ShowMessages.ShowMessage(
                CoreMessage.GetMessage("MsgAsk"), 
                CoreMessage.GetMessage("MsgAskTransCancel"), 
                MessageBoxButton.OKCancel);
            if (resultValue == MessageBoxResult.OK)
            {
                // DEVICE CANCEL
                CancelStatus = FlowStateCancelStatus.CANCEL;
                TorvovanManager.CloseSession();
                CallBack.BackToTerminal();
            }
            else
            {
                CancelStatus = FlowStateCancelStatus.NONE;
                SetTimeout(MPIConstant.MPI_TIMEOUT_BATTERY_STATUS);
                CallBack.ShowIndicator(CoreMessage.GetMessage("MsgShowDeviceConnect"), CancelProcessingGetLog);
            }
        }
        #endregion
    }
}
