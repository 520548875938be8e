/*
 * Fetches a reference time from the management service over HTTP, stores it with its offset from
 * local time and decides whether the terminal clock must be set. Execute detaches both device
 * response handlers, since this state waits on no terminal reply, and runs the request
 * synchronously under a cancellable indicator. A failed request, an HTTP 408 or a non-OK status
 * shows a message and ends with an Error result. An OK status leads to OnSuccess, which picks
 * PreSettlementSetSysClock or PreSettlementCheckRequiredVersion.
 */
using System;
using System.Net;
using System.Windows;
using System.Collections.Generic;
using System.Globalization;

using EMVCore.EnumCollection;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;

using EMVCore.TorvovanTerminal.Others.Utility;
using EMVCore.TorvovanTerminal.Others.Http;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementGetSystime : HttpFlowState
    {
        private PreSettlementStateArgs _args;

        public PreSettlementGetSystime()
        {

        }

        #region Properties
        private PreSettlementStateArgs Args
        {
            get { return _args; }
            set { _args = value; }
        }
        #endregion

        /// <summary>
        /// Marks the result as treated and raises it as an Error with the base args; the message
        /// box answer passed in is not read.
        /// </summary>
        private void HandleError(MessageBoxResult messageBoxResult)
        {
            FlowStateResult result = Result;
            result.NextArgs = base.Args;
            result.Treated = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.Error);
        }

        public override void Execute()
        {
            TorvovanManager.SetSolicitedResponseDidReceive(null);
            TorvovanManager.SetUnSolicitedResponseDidReceive(null);

            Args = (PreSettlementStateArgs)base.Args;

            GetSystime(Args.TransactionState.TerminalSerial);
        }

        private void GetSystime(string deviceSerialNo)
        {
            CallBack.ShowIndicator(CoreMessage.GetMessage(CoreMessage.Indicator_CONNECT_MANAGE_SERVICE), new CallBack.CallCancelProcessingDelegate(HandleCancel));

            HttpCommunication httpCommunication = HttpCommunicationAPIUtil.httpCommunicationWithTMSGetSystime(deviceSerialNo);
            TypeResponseData data = httpCommunication.ExecutePost();
            // A failed exchange and a 408 status take the same path: close the indicator, show the
            // generic HTTP error and raise Error.
            if (!data.Result)
            {
                CallBack.CloseIndicator();
                HandleError(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.HTTP_Unknown_Error), CoreMessage.GetMessage(CoreMessage.MessageBox_OK)));
                return;
            }
            if (data.StatusCode.Equals(HttpStatusCode.RequestTimeout))
            {
                CallBack.CloseIndicator();
                HandleError(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.HTTP_Unknown_Error), CoreMessage.GetMessage(CoreMessage.MessageBox_OK)));
                return;
            }

            XMLParser xmlParser = new XMLParser();
            Dictionary<string, string> parsedData = xmlParser.ParseXML(data.Contents);
            // OnSuccess runs only after an OK status; ParseXRes has already reported any other
            // status.
            if (ParseXRes(parsedData))
            {
                OnSuccess();
            }
        }

        private bool ParseXRes(Dictionary<string, string> responseData)
        {
            string statusCode = responseData[XMLParser.Status_Code];

            // The status code matching Status_OK is the branch taken as success here.
            if (statusCode.ToUpper().Equals(XMLParser.Status_OK))
            {
                // The timestamp loses its first two characters and keeps the next twelve, so
                // OnSuccess can compare its first six and next six characters with SystemClock.
                Args.SystemTime = responseData[XMLParser.Response_TimeStamp].ToString().Substring(2, 12);

                // This replaces the DateDiff measured from the terminal clock with the offset of
                // the server time from local time.
                long terminalClockTime = (long)DateTime.ParseExact("20" + Args.SystemTime, MPIConstant.DT_FORMAT_FOR_GET_SYSTEM_CLOCK, DateTimeFormatInfo.InvariantInfo).ToIntervalSince1970();
                long dateDiff = terminalClockTime - (long)DateTime.Now.ToIntervalSince1970();
                Args.TransactionState.DateDiff = dateDiff;

                return true;
            }

            string statusName = responseData[XMLParser.Status_Name];

            CallBack.CloseIndicator();
            HandleError(ShowMessages.ShowApiErrorMessages(API_Type.NMG_Set_Date_Time, statusName));

            return false;
        }
        private void OnSuccess()
        {
            if (CancelStatus == FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }

            if (CancelStatus == FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            string welvolixSystime = Args.SystemTime;
            string posSystime = Args.SystemClock;

            FlowStateResult result = Result;

            // The clock is set when the first six characters differ, or when the next six, read as
            // integers, differ by more than 10. For example, with equal prefixes, 123000 against
            // 123011 gives 11 and goes to PreSettlementSetSysClock, while 123000 against 123010
            // goes on to the version check.
            if (!welvolixSystime.Substring(0, 6).Equals(posSystime.Substring(0, 6)) || Math.Abs(int.Parse(welvolixSystime.Substring(6, 6)) - int.Parse(posSystime.Substring(6, 6))) > 10)
            {
                result.NextFlow = new PreSettlementSetSysClock();
            }
            else
            {
                result.NextFlow = new PreSettlementCheckRequiredVersion();
            }

            result.NextArgs = Args;
            result.Continuation = true;

            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        private void HandleCancel()
        {
            // CancelStatus is set through the FlowState type, so every state shares it. While WAIT
            // is set, handlers that check it call CancelStatusWait. OK confirms the cancel and
            // closes the session; any other answer restores NONE and shows the indicator again.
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
                CallBack.ShowIndicator(CoreMessage.GetMessage(CoreMessage.Indicator_CONNECT_MANAGE_SERVICE), new CallBack.CallCancelProcessingDelegate(HandleCancel));
            }
        }
    }
}
