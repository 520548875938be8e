/*
 * Selects a file on the terminal before each read or write step of key injection. Execute decides
 * the direction from the shared RKIStateArgs: while WriteFile is null or empty it selects the file
 * for the current ReadFileType, and otherwise the write file for the current WriteFileType. The
 * solicited response moves the flow to RKIRead or RKIWrite with the same args. In read mode the
 * response must also carry the file size, which is stored for RKIRead.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System.Windows;

namespace  EMVCore.TorvovanTerminal.FlowState.Common.RKI
{
    public class RKISelect : MPIFlowState
    {
        /// <summary>
        /// True while no key material has been received, so the select targets a file to read.
        /// </summary>
        bool read;
        RKIStateArgs rkiStateArgs;
        
        //Solicited
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            //file not found
            TLVObject tlvObject = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.UNKNOWN_H);
            byte[] fileInfo = tlvObject == null ? null : tlvObject.RawData;
            if (read)
            {
                // A response without size data is ignored: the timeout stays armed and no
                // transition happens.
                if (fileInfo == null || fileInfo.Length == 0) {
                    return;
                }
                // The size bytes are turned into a hex string and then into the number that
                // RKIRead uses as the total file size.
                rkiStateArgs.CurrentReadFileSize = BinaryUtil.IntWithHexString(BinaryUtil.HexStringWithBytes(fileInfo));
            }
            
            CancelTimeout();
            if (CancelStatus == FlowState.FlowStateCancelStatus.WAIT) {
                CancelStatusWait();
            }
            
            if (CancelStatus == FlowState.FlowStateCancelStatus.CANCEL) {
                return;
            }
            
            TransitionNextFlow();
         }
        
        //flow
        public override void Execute()
        {
            CallBack.ShowIndicator(CoreMessage.GetMessage("WAIT"), CancelProcessing);
            
            //SolicitedResponse
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            
            rkiStateArgs = (RKIStateArgs)Args;
            read = (rkiStateArgs.WriteFile == null) || (rkiStateArgs.WriteFile.Count == 0);
            
            //mpiCommunication
            State = FlowStateResult.RequestState.WaitResponse;
            if (read)
            {
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.SelectFile, null, null, rkiStateArgs.RreadFileNameWithFileType(rkiStateArgs.ReadFileType)));
            } else {
                // Write selects pass FileType.EMV_KP_Dll as an extra argument, where read selects
                // pass null.
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.SelectFile, FileType.EMV_KP_Dll, null, rkiStateArgs.WriteFileNameWithFileType(rkiStateArgs.WriteFileType)));
            }
            SetTimeout(MPIConstant.MPI_TIMEOUT_SELECT_FILE);
        }
        
        //common Method
        void TransitionNextFlow()
        {
            FlowStateResult result = this.Result;
            if (read) {
                result.NextFlow = new RKIRead();
            } else {
                result.NextFlow = new RKIWrite();
            }
            result.NextArgs = this.Args;
            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }
        
        /// <summary>
        /// OK sets the status to CANCEL, closes the session and returns to the terminal. Otherwise
        /// the status goes back to NONE and the indicator is shown again with this handler.
        /// </summary>
        void CancelProcessing()
        {
            CancelStatus = FlowStateCancelStatus.WAIT;
            CancelTimeout();
            CallBack.CloseIndicator();
            if(ShowMessages.ShowMessage(CoreMessage.GetMessage("CANCEL_PROCESSING_MESSAGE"), CoreMessage.GetMessage("CANCEL_PROCESSING_TITLE"), MessageBoxButton.OKCancel) == MessageBoxResult.OK) {
                CancelStatus = FlowStateCancelStatus.CANCEL;
                TorvovanManager.CloseSession();
                CallBack.BackToTerminal();
                return;
            }
            CancelStatus = FlowStateCancelStatus.NONE;
            CallBack.ShowIndicator(CoreMessage.GetMessage("WAIT"), CancelProcessing);
        }
        
        bool Read {
            get {
                return read;
            }
        }
        RKIStateArgs RkiStateArgs {
            get {
                return rkiStateArgs;
            }
            set {
                rkiStateArgs = value;
            }
        }
    }
}
