/*
 * Prepares the terminal to receive an update file, or skips to PreSettlementCheckP2PE when no file
 * is left to send. Execute looks for a pending update, shows a progress indicator, sends
 * DisplayText and then SelectFile with the file name, and arms a timeout. The first solicited
 * reply afterwards is skipped through IsResetTimeOut. The next reply cancels the timeout and calls
 * HandleStatus, which routes to PreSettlementStreamUpdateBinary while an update is pending.
 */
using System;
using System.IO;
using System.Windows;

using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;
using EMVCore.Common;

using EMVCore.TorvovanTerminal.TLVParser.Parser;
namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementSelectUpdateFile : MPIFlowState
    {
        private string _displayText;
        private PreSettlementStateArgs _args;
        /// <summary>
        /// Set just before the two writes. The first reply that arrives while it is true is
        /// consumed and clears it, so only a later reply completes the state.
        /// </summary>
        private bool _isResetTimeOut;

        public PreSettlementSelectUpdateFile()
        {

        }

        #region Properties
        private PreSettlementStateArgs Args
        {
            get { return _args; }
            set { _args = value; }
        }

        private bool IsResetTimeOut
        {
            get { return _isResetTimeOut; }
            set { _isResetTimeOut = value; }
        }

        #endregion

        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            if (IsResetTimeOut)
            {
                IsResetTimeOut = false;
                return;
            }

            CancelTimeout();

            HandleStatus();
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

            Args = (PreSettlementStateArgs)base.Args;

            UpdateStateArgs updateState = Args.UpdateState;

            // An update type already pending is kept; SeekValidUpdateFileType is asked for another
            // only when IsUpdate is false.
            bool isExist = updateState.IsUpdate();
            if (!isExist)
            {
                isExist = updateState.SeekValidUpdateFileType();
            }
            if (isExist)
            {
                State = FlowStateResult.RequestState.WaitResponse;

                // Kept in a field because HandleCancel rebuilds the indicator text from it.
                _displayText = updateState.DisplayText();

                CallBack.ShowIndicator(String.Format(CoreMessage.GetMessage(CoreMessage.Indicator_MPI_PREPARING_FOR_DOWNLOADING_DATA), _displayText), new CallBack.CallCancelProcessingDelegate(HandleCancel));

                IsResetTimeOut = true;

                /*  display  */
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, String.Format(CoreMessage.GetMessage(CoreMessage.MPI_XML_UPDATING_FILE), _displayText)));

                /* selectFile */
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.SelectFile, "1", null, Path.GetFileName(updateState.UpdateFilePath())));

                SetTimeout(MPIConstant.MPI_TIMEOUT_SELECT_FILE);
            }
            else
            {
                // When nothing is pending, no command is sent and HandleStatus routes on at once.
                HandleStatus();
            }
        }
        private void HandleStatus()
        {
            if (CancelStatus == FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }

            if (CancelStatus == FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            FlowStateResult result = Result;

            // IsUpdate is read again here, so the route follows the update state at the moment of
            // routing.
            if (Args.UpdateState.IsUpdate())
            {
                result.NextFlow = new PreSettlementStreamUpdateBinary();
            }
            else
            {
                result.NextFlow = new PreSettlementCheckP2PE();
            }

            result.NextArgs = Args;
            result.Continuation = true;

            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        private void HandleCancel()
        {
            FlowState.CancelStatus = FlowStateCancelStatus.WAIT;
            CancelTimeout();

            CallBack.CloseIndicator();
            if (ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.Indicator_Cancel_Question),
                                                                CoreMessage.GetMessage(CoreMessage.Indicator_Cancel_No),
                                                                MessageBoxButton.OKCancel) == MessageBoxResult.OK)
            {
                FlowState.CancelStatus = FlowStateCancelStatus.CANCEL;
                this.TorvovanManager.CloseSession();
                CallBack.BackToTerminal();
            }
            else
            {
                FlowState.CancelStatus = FlowStateCancelStatus.NONE;

                // On decline the select-file timeout is armed again, replacing the one cancelled
                // above, and the indicator is shown with the same text.
                SetTimeout(MPIConstant.MPI_TIMEOUT_SELECT_FILE);

                CallBack.ShowIndicator(String.Format(CoreMessage.GetMessage(CoreMessage.Indicator_MPI_PREPARING_FOR_DOWNLOADING_DATA), _displayText), new CallBack.CallCancelProcessingDelegate(HandleCancel));
            }
        }
    }
}
