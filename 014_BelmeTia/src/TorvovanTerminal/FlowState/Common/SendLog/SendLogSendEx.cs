/*
 * Log-send flow step: it uploads the card reader's log file to the management server when the
 * PawAppDelegate.IsSendReaderLog setting is "1", and otherwise reports success at once. The log is
 * sent Base64-encoded together with the terminal serial, and the server's result code decides
 * whether the step reports ReceivedResponse or Error. Every path sets Continuation to true, so the
 * chain that runs this step goes on even when the upload fails.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.Others.Http;
using BelmeTia.Common;
using BelmeTia.Others.Http;
using BelmeTia.Utility;
using System;
using System.Net;
using System.Threading;
using System.Windows;
using EMVCore.TorvovanTerminal.Settings.Configuration;
using EMVCore.TorvovanTerminal.TorvovanManager.Util;

namespace BelmeTia.TorvovanTerminal.FlowState.Common.SendLog
{
    public
    class SendLogSendEx : EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogSend
    {
        /// <summary>
        /// The step's Args cast to SendLogStateArgs, set in Execute before sendReaderLog reads the
        /// serial and log file from it.
        /// </summary>
        SendLogStateArgs _Args;

        private
        void setOwnArgs(SendLogStateArgs aArgs)
        {
            this._Args = aArgs;
        }

        private
        SendLogStateArgs OwnArgs()
        {
            return this._Args;
        }


        /// <summary>
        /// Both reader response handlers are set to null because this step waits for no reader
        /// messages, only for the HTTP reply.
        /// </summary>
        public override
        void Execute()
        {

				TorvovanManager.SetSolicitedResponseDidReceive(null);
				//ダミーメソッドのため空実装
				TorvovanManager.SetUnSolicitedResponseDidReceive(null);
				// The cast throws InvalidCastException if the chain passed arguments of another
				// type.
				setOwnArgs((SendLogStateArgs)this.Args);
            // An exact string comparison: any value other than "1", including null, skips the
            // upload.
            if (PawAppDelegate.IsSendReaderLog == "1")
            {
                this.sendReaderLog();
            }
            else
            {
                this.State = FlowStateResult.RequestState.ReceivedResponse;
                this.Result.Continuation = true;
                this.RaiseResult();
            }
        }

        /// <summary>
        /// Sends the log and blocks until the reply arrives, showing a progress indicator and
        /// waiting half a second before the call.
        /// </summary>
        private
        void sendReaderLog()
        {
            EMVCore.Common.CallBack.ShowIndicator(CoreMessage.GetMessage("MSG_PROCESS_TRANS_DATA"), false);
            Thread.Sleep(500);

            TypeResponseData responseData;
            var communication = HttpCommunicationAPIUtilEx.HttpCommunicationWithTMSPutLog
                (OwnArgs().TerminalSerial, Convert.ToBase64String(OwnArgs().LogFile));
            responseData = communication.ExecutePost();

            // A transport failure and an HTTP timeout are both raised as Error but with
            // Continuation set, so the chain carries on.
            if (!responseData.Result)
            {
                this.Result.Continuation = true;
                this.RaiseResultWithLastState(FlowStateResult.RequestState.Error);
                return;
            }
            if (responseData.StatusCode == HttpStatusCode.RequestTimeout)
            {
                this.Result.Continuation = true;
                this.RaiseResultWithLastState(FlowStateResult.RequestState.Error);
                return;
            }

            CallBack.CloseIndicator();
            var xmlParser = new XMLParserEx();
            var resultData = xmlParser.GetResponseData(responseData.Contents);

            var result = resultData.ResultCd;
            // Success needs exactly three parts with the middle one equal to DEFAULT_00; for
            // example, a code "a-b-c" splits into three parts and "b" is compared.
            var results = result.Split('-');
            if (results.Length == 3 && results[1].Equals(HttpPawConstant.DEFAULT_00))
            {
                this.State = FlowStateResult.RequestState.ReceivedResponse;
                this.Result.Continuation = true;
                this.RaiseResult();
            }
            else
            {
                // A server-side error shows the server's message and then still continues, with
                // the state left as Error.
                State = FlowStateResult.RequestState.Error;
                ShowMessages.ShowMessage(resultData.ErrorMessage, CoreMessage.GetMessage("MSG_CHECK_TITLE_BLACK_NET_ERROR"));
                this.Result.Continuation = true;
                this.RaiseResult();
            }
        }

    }
}
