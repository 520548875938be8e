/*
 * Asks the reader to select the file for the pending update, then moves on to streaming it or,
 * when no update remains, to the RKI step. Execute sends two commands in a row: a DisplayText
 * prompt and then a SelectFile naming the update file. isWriteData makes
 * SolicitedResponseDidReceive skip the first reply and continue on the next one. PerformNextFlow
 * picks TerminalStatusStreamUpdateBinary when UpdateState still reports an update, and
 * TerminalStatusRKI otherwise.
 */
using System.IO;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.Update
{
    public class TerminalStatusSelectUpdateFile : MPIFlowState
    {
        #region Properties
        private string InfoStr { get; set; }
        private TerminalStatusStateArgs LocalArgs { get; set; }
        /// <summary>
        /// True from Execute until the first solicited response arrives; that response is consumed
        /// without any other action.
        /// </summary>
        private bool isWriteData { get; set; }

        #endregion

        #region Overridden methods
        #region Command
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            if (isWriteData)
            {
                isWriteData = false;
                return;
            }
            // The second solicited response ends the wait; the timeout is cancelled before
            // continuing so that it cannot fire afterwards.
            CancelTimeout();
            PerformNextFlow();
        }


        public override void Execute()
        {

            this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            LocalArgs = (TerminalStatusStateArgs)Args;
            UpdateStateArgs _manageInfo = LocalArgs.UpdateState;

            // SeekValidUpdateFileType runs only when no update is current. If neither finds one,
            // no commands are sent and PerformNextFlow runs at once.
            if (_manageInfo.IsUpdate() || _manageInfo.SeekValidUpdateFileType())
            {
                State = FlowStateResult.RequestState.WaitResponse;
                InfoStr = _manageInfo.DisplayText();
                CallBack.ShowIndicator(string.Format(CoreMessage.GetMessage("dialog_select_update_file"), InfoStr), CancelSelectFile);
                isWriteData = true;
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, string.Format(CoreMessage.GetMessage("dialog_select_missing_file"), InfoStr)));
                // Only the file-name part of UpdateFilePath is sent; for example, dir\os.bin gives
                // os.bin.
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.SelectFile, "1", null, Path.GetFileName(_manageInfo.UpdateFilePath())));
                SetTimeout(MPIConstant.MPI_TIMEOUT_SELECT_FILE);
            }
            else
            {
                PerformNextFlow();
            }
        }
        #endregion

        #endregion

        #region Methods

        private void PerformNextFlow()
        {
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            FlowStateResult continueState = Result;
            // IsUpdate is checked again here, so a flow that skipped the commands in Execute goes
            // on to TerminalStatusRKI.
            if (LocalArgs.UpdateState.IsUpdate())
            {
                continueState.NextFlow = new TerminalStatusStreamUpdateBinary();
            }
            else
            {
                continueState.NextFlow = new TerminalStatusRKI();
            }
            continueState.NextArgs = Args;
            continueState.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        private void CancelSelectFile()
        {
            FlowState.CancelStatus= FlowState.FlowStateCancelStatus.WAIT;
            CancelTimeout();
            CallBack.CloseIndicator();
            if (ShowMessages.ShowMessage(CoreMessage.GetMessage("confirm_cancel_download_message"), CoreMessage.GetMessage("confirm_cancel_title"), System.Windows.MessageBoxButton.OKCancel) == System.Windows.MessageBoxResult.OK)
            {
                FlowState.CancelStatus =FlowState.FlowStateCancelStatus.CANCEL;
                TorvovanManager.CloseSession();
                CallBack.ConfirmCardReaderInfo();
            }
            else
            {
                // The timeout is re-armed because it was cancelled when the confirmation dialog
                // opened.
                FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;
                SetTimeout(MPIConstant.MPI_TIMEOUT_SELECT_FILE);
                CallBack.ShowIndicator(string.Format(CoreMessage.GetMessage("dialog_select_update_file"), InfoStr), CancelSelectFile);
            }
        }
        #endregion

    }
}
