/*
 * Flow step for the offline PIN approval path: it marks the step as waiting, shows a notice naming
 * the financial institution and then finishes with a treated result. Every message box here is
 * passed to OkCancel_OnOKButtonClick, which closes the indicator and raises the result, so each
 * shown message ends the step. Reader responses that arrive while the step is waiting show the
 * same retry message and also end it. ApproveResponse handles a server reply: it parses the result
 * code, stores the session ID and chains to InputPINSendLog with a Sign or Receipt next step.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.InputPIN;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TorvovanManager.Util;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using BelmeTia.Common;
using BelmeTia.Others.Http;
using BelmeTia.Utility;
using System;
using System.IO.Compression;
using System.Net;
using System.Windows;

namespace BelmeTia.TorvovanTerminal.FlowState.InputPIN
{
    public
    class InputPINOfflineApproveEx : EMVCore.TorvovanTerminal.FlowState.InputPIN.InputPINOfflineApprove
    {
        /// <summary>
        /// The step's Args cast to InputPINStateArgs in Execute; later methods read the transaction
        /// state from it.
        /// </summary>
        private InputPINStateArgs _OwnArgs;

        public InputPINStateArgs OwnArgs { set { this._OwnArgs = value; } get { return this._OwnArgs; } }

        // メッセージ  'ＯＫ'  ・  ＯＭボタン発生
        private
        void OkCancel_OnOKButtonClick(MessageBoxResult result)
        {
            // The dialog result is not read; closing the indicator and finishing happen whichever
            // button was pressed.
            EMVCore.Common.CallBack.CloseIndicator();
            this.FlowDidFinished();
        }

        public override
        void Execute()
        {
            // Sets the manager's receive mode before anything else runs in this step.
            TorvovanManager.receiveResponseType = EMVCore.TorvovanTerminal.TorvovanManager.EAManager.ReceiveResponseType.NoneOrError;

            this.OwnArgs = (InputPINStateArgs)this.Args;
            // Set before sending so that the response handlers, which ignore anything outside
            // WaitResponse, accept reader messages for this step.
            this.State = FlowStateResult.RequestState.WaitResponse;
            this.SendPINOfflineTransactionApprove();
        }

        private
		void SendPINOfflineTransactionApprove()
        {
            EMVCore.Common.CallBack.ShowIndicator(CoreMessage.GetMessage("MSG_PROCESS_TRANS_DATA"), false);

            var transactionArgs = OwnArgs.TransactionState;
            // Only an explicit false selects SIGNREQUIREMENT_NO; any other value of NeedsSign
            // gives SIGNREQUIREMENT_YES.
            var signRequirement = transactionArgs.NeedsSign == false
                ? MPIConstant.SIGNREQUIREMENT_NO : MPIConstant.SIGNREQUIREMENT_YES;

            // The message text is filled in with PawConstant.financialOrgName, and closing the box
            // ends the step through OkCancel_OnOKButtonClick.
            OkCancel_OnOKButtonClick(ShowMessages.ShowMessage(String.Format(CoreMessage.GetMessage("MSG_SEND_TRANS_DATA"), PawConstant.financialOrgName),
                CoreMessage.GetMessage("MSG_CHECK_TITLE_2")));
        }

        /// <summary>
        /// A transport failure or an HTTP timeout shows the timeout message and ends the step; a
        /// parsed reply either chains on or has already shown its own error in checkParseData.
        /// </summary>
        private
		void ApproveResponse(TypeResponseData responseData)
        {
            EMVCore.Common.CallBack.CloseIndicator();

            if (!responseData.Result)
            {
                OkCancel_OnOKButtonClick(ShowMessages.ShowMessage(CoreMessage.GetMessage("MSG_COMM_ERR_TIMEOUT"),
                    CoreMessage.GetMessage("MSG_CHECK_TITLE_2")));
                return;
            }

            if (responseData.StatusCode == HttpStatusCode.RequestTimeout)
            {
                OkCancel_OnOKButtonClick(ShowMessages.ShowMessage(CoreMessage.GetMessage("MSG_COMM_ERR_TIMEOUT"),
                    CoreMessage.GetMessage("MSG_CHECK_TITLE_2")));
                return;
            }

            var xmlParser = new XMLParserEx();
            TypeResultData resultData = xmlParser.GetResponseData(responseData.Contents);
            if (checkParseData(resultData))
            {
                var result = this.Result;

                // A sale that needs a signature goes to signing after the log send, and any other
                // sale goes to the receipt.
                if (OwnArgs.TransactionState.NeedsSign == true)
                    OwnArgs.AfterType = InputPINStateArgs.InputPINAfterType.Sign;
                else
                    OwnArgs.AfterType = InputPINStateArgs.InputPINAfterType.Receipt;

                // The same Args object is passed on, so the next step sees the AfterType set just
                // above.
                result.NextFlow = new InputPINSendLog();
                result.NextArgs = this.Args;

                result.Continuation = true;

                this.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
            }
        }

        /// <summary>
        /// Returns true only when the middle part of the dash-separated result code equals
        /// DEFAULT_00; on failure it shows the server message, which also ends the step.
        /// </summary>
        private
        bool checkParseData(TypeResultData resultData)
        {
            var resultDataMap = new System.Collections.Generic.Dictionary<string, string>();

            //ResultCd
            var resultCode = resultData.ResultCd;
            var code = resultCode.Split('-');

            foreach (System.Collections.DictionaryEntry entry in resultData.ResultData)
            {
                // Dictionary.Add throws ArgumentException if two result entries have the same key.
                resultDataMap.Add(entry.Key.ToString(), entry.Value.ToString());
            }

            Boolean retValue = false;
            if (code[1].Equals(HttpPawConstant.DEFAULT_00))
            {
                var args = this.OwnArgs.TransactionState;
                
					// The indexer throws KeyNotFoundException if the reply has no SessionID entry.
					AppDelegate.SessionId = resultDataMap["SessionID"];
					retValue = true;
				}
            else
            {
                OkCancel_OnOKButtonClick(ShowMessages.ShowMessage(resultData.ErrorMessage, CoreMessage.GetMessage("MSG_CHECK_TITLE_2")));
                retValue = false;
            }
            return retValue;
        }

        // MPI Response Solicited 受信  箇所に注意
        public override
        void SolicitedResponseDidReceive(ResponseData response)
        {
            // Responses that arrive before or after the waiting state are ignored.
            if (this.State != FlowStateResult.RequestState.WaitResponse)
                return;

            if (!response.IsSuccess())
            {
                // The status word comes as a hex string and is turned into a number; both branches
                // below show the same message key and end the step.
                uint intSW = BinaryUtil.IntWithHexString(response.Sw);
                if (intSW == 0x9F41u)
                {
                    OkCancel_OnOKButtonClick(ShowMessages.ShowMessage(CoreMessage.GetMessage("MSG_TRY_MAGSTIRPE_BEFORE_IC_2"),
                        CoreMessage.GetMessage("MSG_CHECK_TITLE_2")));
                }
                else
                {
                    //  SCR-026
                    OkCancel_OnOKButtonClick(ShowMessages.ShowMessage(CoreMessage.GetMessage("MSG_TRY_MAGSTIRPE_BEFORE_IC_2"),
                        CoreMessage.GetMessage("MSG_CHECK_TITLE_2")));
                }
            }
        }

        //MPI Response Unsolicited 受信  箇所に注意
        public override
        void UnSolicitedResponseDidReceive(ResponseData response)
        {
            // Reads one byte from the Terminal_Capabilities tag; a missing tag gives null raw data
            // to ByteWithBytes.
            if (this.State != FlowStateResult.RequestState.WaitResponse)
                return;
            //  SCR-026
            var tlvObject = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Terminal_Capabilities);
            var code = tlvObject == null ? null : tlvObject.RawData;

            var cardDataInputCapability = BinaryUtil.ByteWithBytes(code);

            // Values 10 and 11 and every other value show the same message and end the step.
            switch (cardDataInputCapability)
            {
                case 10:
                case 11:
                    OkCancel_OnOKButtonClick(ShowMessages.ShowMessage(CoreMessage.GetMessage("MSG_TRY_MAGSTIRPE_BEFORE_IC_2"), CoreMessage.GetMessage("MSG_CHECK_TITLE_2")));
                    break;
                default:
                    //ICクレジットを解除して磁気側で決済して下さい。
                    OkCancel_OnOKButtonClick(ShowMessages.ShowMessage(CoreMessage.GetMessage("MSG_TRY_MAGSTIRPE_BEFORE_IC_2"),
                        CoreMessage.GetMessage("MSG_CHECK_TITLE_2")));
                    break;
            }
        }

        #region "領収書印字へ遷移する"

        //印刷画面へ遷移する。
        //-----------------------
        private
        void FlowDidFinished()
        {
            // Ends the step with Treated set and the same Args, raised as Error; no NextFlow is
            // set here.
            var result = this.Result;
            result.NextArgs = this.Args;
            result.Treated = true;

            // 通知発生
            this.RaiseResultWithLastState(FlowStateResult.RequestState.Error);
        }
        #endregion "領収書印字へ遷移する"
    }
}
