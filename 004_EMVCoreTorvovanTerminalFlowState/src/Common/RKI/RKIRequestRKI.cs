/*
 * Sends the four files read from the terminal to the TMS server as Base64 and turns the reply into
 * the key material that is later written to the terminal. Execute takes the shared RKIStateArgs
 * and runs the request synchronously while a cancellable wait indicator is shown. A transport
 * failure or an HTTP 408 ends the flow with an error result. Otherwise the XML reply is parsed
 * into a dictionary: an RKI_KEY message fills WriteFile and moves on to RKISelect, and any other
 * message type is shown as an API error.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Text;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.Others.Utility;
using System.Net;
using System.Windows;

namespace EMVCore.TorvovanTerminal.FlowState.Common.RKI
{
    public class RKIRequestRKI: HttpFlowState
    {

        RKIStateArgs rkiStateArgs;
        
        //Flow
        public override void Execute() {
            rkiStateArgs = (RKIStateArgs)Args;
            EntryPoint();
        }
        
        public override void RaiseDisconnect() {
            base.RaiseDisconnect();
        }

        //method
        void EntryPoint() {
            //ProcessingIndicator
            CallBack.ShowIndicator(CoreMessage.GetMessage("WAIT"), CancelProcessing);
            
            //api communication
            HttpCommunication httpCommunication = HttpCommunicationAPIUtil.httpCommunicationWithTMSRequestRKI(rkiStateArgs.TerminalSerial, AppDelegate.Latest_BDK_Index, Convert.ToBase64String((byte[])rkiStateArgs.ReadFile[0]), Convert.ToBase64String((byte[])rkiStateArgs.ReadFile[1]), Convert.ToBase64String((byte[])rkiStateArgs.ReadFile[2]), Convert.ToBase64String((byte[])rkiStateArgs.ReadFile[3]));
            // ExecutePost blocks until the server answers or fails; Result false means no usable
            // response came back.
            TypeResponseData typeResponseData = httpCommunication.ExecutePost();
            
            //request failed
            if (!typeResponseData.Result) {
                CallBack.CloseIndicator();
                SetResultWithErrorDisconnect(ShowMessages.ShowMessage(CoreMessage.GetMessage("REQUEST_TIMEOUT_MESSAGE"), CoreMessage.GetMessage("REQUEST_TIMEOUT_TITLE")));
                return;
            }
            
            if (typeResponseData.StatusCode.Equals(HttpStatusCode.RequestTimeout))
            {
                CallBack.CloseIndicator();
                SetResultWithErrorDisconnect(ShowMessages.ShowMessage(CoreMessage.GetMessage("REQUEST_TIMEOUT_MESSAGE"), CoreMessage.GetMessage("REQUEST_TIMEOUT_TITLE")));
                return;
            }
            
            XMLParser parser = new XMLParser();
            Dictionary<string, string> dic = parser.ParseXML(typeResponseData.Contents);
            
            //treatment
            if (FetchResponse(dic)) {
                TransitionNextFlow();
            }
        }
        
        //responseTreatment
        bool FetchResponse(Dictionary<string, string> dic) {
            
            // Every key read here must exist in the parsed reply, because the Dictionary indexer
            // throws KeyNotFoundException for a missing key.
            var message_type = dic["message_type"].ToString();
            if (message_type.ToUpper().Equals("RKI_KEY")) {
                if (rkiStateArgs.WriteFile == null) {
                    rkiStateArgs.WriteFile = new ArrayList();
                }
                // The order of these five entries matters, because RKIWrite picks the entry whose
                // index equals the numeric RKIWriteFileType: ksn goes to HSM (0), PTK_1 to Kbpk
                // (1), PTK_2 to KbpkSig (2), TEK to DukptSred (3) and BDK_INDEX to DukptSredIksn
                // (4).
                rkiStateArgs.WriteFile.Add(Convert.FromBase64String(dic["ksn"]));
                rkiStateArgs.WriteFile.Add(Convert.FromBase64String(dic["PTK_1"]));
                rkiStateArgs.WriteFile.Add(Convert.FromBase64String(dic["PTK_2"]));
                rkiStateArgs.WriteFile.Add(Convert.FromBase64String(dic["TEK"]));
                rkiStateArgs.WriteFile.Add(Encoding.UTF8.GetBytes(dic["BDK_INDEX"]));
                return true;
            }
            
            var code = dic["error_code"].ToString();
            
            //visualError
            CallBack.CloseIndicator();
            SetResultWithErrorDisconnect(ShowMessages.ShowApiErrorMessages("ERROR", code));
            
            return false;
        }
        
        //common Method
        void TransitionNextFlow() {
            // While CancelProcessing holds the status at WAIT, CancelStatusWait is called first.
            // If the user then confirmed the cancel, the status is CANCEL and no result is raised,
            // since the session is already closed and the UI has returned to the terminal.
            if (CancelStatus == FlowState.FlowStateCancelStatus.WAIT) {
                CancelStatusWait();
            }
            if (CancelStatus == FlowState.FlowStateCancelStatus.CANCEL) {
                return;
            }
            
            //fetchFinish
            FlowStateResult result = this.Result;
            result.NextFlow = new RKISelect();
            result.NextArgs = this.Args;
            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }
        
        void SetResultWithErrorDisconnect(MessageBoxResult messageResult) {
            FlowStateResult result = this.Result;
            result.NextArgs = this.Args;
            // Treated is set and NextFlow is left unchanged, and the result is raised in the Error
            // state after the caller has shown its message box.
            result.Treated = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.Error);
        }
        
        /// <summary>
        /// Runs from the wait indicator. OK sets the status to CANCEL, closes the session and
        /// returns to the terminal. Cancel resets the status to NONE and shows the indicator again
        /// with this same handler.
        /// </summary>
        void CancelProcessing() {
            CancelStatus = FlowState.FlowStateCancelStatus.WAIT;
            CancelTimeout();
            CallBack.CloseIndicator();
            if (ShowMessages.ShowMessage(CoreMessage.GetMessage("CANCEL_PROCESSING_MESSAGE"), CoreMessage.GetMessage("CANCEL_PROCESSING_TITLE"), MessageBoxButton.OKCancel) == MessageBoxResult.OK) {
                CancelStatus = FlowState.FlowStateCancelStatus.CANCEL;
                TorvovanManager.CloseSession();
                CallBack.BackToTerminal();
                return;
            }
            CancelStatus = FlowState.FlowStateCancelStatus.NONE;
            CallBack.ShowIndicator(CoreMessage.GetMessage("WAIT"), CancelProcessing);
        }
        
        //getter setter
        private RKIStateArgs RkiStateArgs() {
            return rkiStateArgs;
        }
        private void SetRkiStateArgs(RKIStateArgs value) {
            rkiStateArgs = value;
        }
    }
}
