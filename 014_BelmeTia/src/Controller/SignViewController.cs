/*
 * Completes a payment at the signature step. It shows a warning, timed or modal, then posts a
 * save-signature request for ReceiptNum with no picture data and routes the response. A failed
 * post shows an unavailable message chosen by API name and auth mode, and a timeout or a rejected
 * result code shows an error and returns to the terminal. On success it stores the session id,
 * fills ProcessDay if unset, and opens ReceiptViewController with the payment fields. The caller
 * sets the properties before Execute.
 */
using EMVCore.Common;
using System;
using EMVCore.TorvovanTerminal.TorvovanManager;
using System.Windows;
using System.Collections;
using System.Collections.Generic;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.Others.Utility;
using EMVCore.TorvovanTerminal;
using EMVCore.Shared;
using BelmeTia.Common;
using BelmeTia.Others;
using BelmeTia.Others.Http;
using System.Net;
using BelmeTia.Utility;
using Microsoft.Win32.SafeHandles;
using System.IO;
using System.Runtime.Serialization.Formatters.Binary;
using System.Drawing.Imaging;
using System.Drawing;
using System.Threading.Tasks;

namespace BelmeTia.Controller
{
    public class SignViewController : AbstractViewController
    {
        // Property
        public string TerminalSerial { get; set; }
        public ulong Amount { get; set; }
        public string ReceiptNum { get; set; }
        public string PayId { get; set; }
        public string PayMethod { get; set; }
        public string PayTimes { get; set; }
        public DateTime ProcessDay { get; set; }
        public EAManager TorvovanManager { get; set; }
        public string AuthMode { get; set; }
        public TransactionStateArgs TransactionState { get; set; }

        /// <summary>
        /// The button pressed is ignored. Every call shown passes URL_PAYCARD_EMV,
        /// URL_COMMIT_BY_SIGN_EMV or NONE, so each of them returns to the terminal; only
        /// URL_FAULT_EMV would not.
        /// </summary>
        private void OnDictionaryResult(PawAPINames apiName, MessageBoxResult result)
        {
            if (apiName != PawAPINames.URL_FAULT_EMV)
            {
                CallBack.BackToTerminal();
            }
        }

        /// <summary>
        /// Passes NONE, so the result is a return to the terminal.
        /// </summary>
        private void OnDictionaryResult(MessageBoxResult result)
        {
            OnDictionaryResult(PawAPINames.NONE, result);
        }

        protected override void ExecuteController()
        {
            // AuthMode "0" or "2" calls PawCallBack.OnInitialized with null before the warning;
            // null, empty or other modes skip it.
            if (AuthMode != null && !string.IsNullOrEmpty(AuthMode))
            {
                if (AuthMode.Equals("0") || AuthMode.Equals("2"))
                {
                    PawCallBack.OnInitialized(null);
                }
            }
            CallBack.CloseIndicator();
            if (SettingsXML.Value.BasicSettings.DialogCloseTimeWarning != null && !string.IsNullOrEmpty(SettingsXML.Value.BasicSettings.DialogCloseTimeWarning))
            {
                // DialogCloseTimeWarning holds whole seconds. Wait returns when the message task
                // ends or the time runs out, for example after 3000 ms for "3", and then
                // CloseMessage is called.
                Task.Run(ShowClosingMessage).Wait(int.Parse(SettingsXML.Value.BasicSettings.DialogCloseTimeWarning) * 1000);
                ShowMessages.CloseMessage();
            }
            else
            {
                ShowMessages.ShowMessage((CoreMessage.GetMessage("Information_2201")), (CoreMessage.GetMessage("Exception_2304")), MessageBoxButton.OK, MessageBoxImage.Warning);
            }
            AccessCommit(null);
        }
        /// <summary>
        /// The indicator is shown only when ProcessDay has been set to a value other than MinValue.
        /// The post runs on this thread, and its response, API name and AuthMode go to
        /// EndCommunication.
        /// </summary>
        private void AccessCommit(byte[] inPictureData)
        {
            CallBack.CloseIndicator();
            if (!ProcessDay.Equals(DateTime.MinValue))
            {
                CallBack.ShowIndicator(CoreMessage.GetMessage("Information_3400"), false);
            }
            HttpCommunicationEx handler = HttpCommunicationAPIUtilEx.HttpCommunicationWithSaveSigh(ReceiptNum, inPictureData, "0");
            this.EndCommunication(handler.ExecutePost(), handler.GetPawApiName(), AuthMode);
        }
        /// <summary>
        /// A null image returns null; otherwise the image is serialized with BinaryFormatter and
        /// the bytes are copied out. The stream length is cast to int, so data over 2 GB throws.
        /// </summary>
        public byte[] ToBytes(Image image)
        {
            byte[] data = null;
            if (image == null)
            {
                return data;
            }
            using (var stream = new MemoryStream())
            {
                var binFormatter = new BinaryFormatter();
                binFormatter.Serialize(stream, image);
                data = new byte[stream.Length];
                stream.Position = 0;
                stream.Read(data, 0, Convert.ToInt32(stream.Length));
            }
            return data;
        }
        /// <summary>
        /// Checks in order: transport failure, then a RequestTimeout status, then parsing. A
        /// failure under any other API name only closes the indicator, and both known API names
        /// share the same success path.
        /// </summary>
        private void EndCommunication(TypeResponseData responseData, PawAPINames pawApiName, string authMode)
        {
            CallBack.CloseIndicator();
            if (!(responseData.Result))
            {
                switch (pawApiName)
                {
                    case PawAPINames.URL_PAYCARD_EMV:
                        this.OnCommunicationUnavailable(authMode);
                        break;
                    case PawAPINames.URL_COMMIT_BY_SIGN_EMV:
                        this.OnCommitCommunicationUnavailable();
                        break;
                }
                return;
            }
            if (responseData.StatusCode == HttpStatusCode.RequestTimeout)
            {
                OnDictionaryResult(ShowMessages.ShowMessage((CoreMessage.GetMessage("Information_2303")), (CoreMessage.GetMessage("Exception_2304")), MessageBoxButton.OK, MessageBoxImage.Warning));
                return;
            }
            XMLParserEx xmlParser = new XMLParserEx();
            TypeResultData resultData = xmlParser.GetResponseData(responseData.Contents);
            switch (pawApiName)
            {
                case PawAPINames.URL_PAYCARD_EMV:
                    if (this.SetSignWithAPIResult(resultData))
                    {
                        ShowReceiptController();
                    }
                    break;
                case PawAPINames.URL_COMMIT_BY_SIGN_EMV:
                    if (this.SetSignWithAPIResult(resultData))
                    {
                        ShowReceiptController();
                    }
                    break;
            }
        }

        /// <summary>
        /// A null or unrecognised auth mode shows nothing and does not navigate. "1", "0" and "2"
        /// all show the same message and then return to the terminal.
        /// </summary>
        private void OnCommunicationUnavailable(string authMode)
        {
            if (authMode == null)
            {
                return;
            }
            if (authMode == "1")
            {
                OnDictionaryResult(PawAPINames.URL_PAYCARD_EMV, ShowMessages.ShowMessage((CoreMessage.GetMessage("Exception_2013")), (CoreMessage.GetMessage("Exception_2304")), MessageBoxButton.OK, MessageBoxImage.Warning));
            }
            else if (authMode == "0" || authMode == "2")
            {
                OnDictionaryResult(PawAPINames.URL_PAYCARD_EMV, ShowMessages.ShowMessage((CoreMessage.GetMessage("Exception_2013")), (CoreMessage.GetMessage("Exception_2304")), MessageBoxButton.OK, MessageBoxImage.Warning));
            }
        }
        /// <summary>
        /// Shows the commit-unavailable message and then returns to the terminal.
        /// </summary>
        private void OnCommitCommunicationUnavailable()
        {
            OnDictionaryResult(PawAPINames.URL_COMMIT_BY_SIGN_EMV, ShowMessages.ShowMessage((CoreMessage.GetMessage("Exception_2032")), (CoreMessage.GetMessage("Exception_2304")), MessageBoxButton.OK, MessageBoxImage.Warning));
        }
        /// <summary>
        /// Splits ResultCd on '-' and compares the second part with DEFAULT_00, so "X-Y" checks
        /// "Y"; a code without a dash throws. On success the session id key must be present, and
        /// ProcessDay is filled from the response only when it is still MinValue.
        /// </summary>
        public bool SetSignWithAPIResult(TypeResultData resultData)
        {
            var resultCdArray = resultData.ResultCd.Split(new char[] { '-' });
            var resultDatas = new Dictionary<string, string>();
            foreach (DictionaryEntry entry in resultData.ResultData)
            {
                resultDatas.Add(entry.Key.ToString(), entry.Value.ToString());
            }
            if (resultCdArray[1].Equals(HttpPawConstant.DEFAULT_00))
            {
                AppDelegate.SessionId = resultDatas[HttpPawConstant.PARAM_BELMETIA_SESSION_ID];
                if (ProcessDay.Equals(DateTime.MinValue))
                {
                    ProcessDay = EMVCore.TorvovanTerminal.Others.Utility.StringUtility.ConvertToDateTime(resultDatas[HttpPawConstant.PARAM_PROCESS_DAY]);
                }
                return true;
            }
            else
            {
                // {1} is a newline and {2} the error message. The text is the 2306 message, a
                // blank line, the 2305 message, and then the error in parentheses on a new line;
                // 2303 is argument {0}.
                OnDictionaryResult(ShowMessages.ShowMessage(string.Format((CoreMessage.GetMessage("Information_2306")) +
                        "{1}" + "{1}" +
                        (CoreMessage.GetMessage("Information_2305"))
                        + "{1}" + "(" + "{2}" + ")", (CoreMessage.GetMessage("Information_2303")), Environment.NewLine, resultData.ErrorMessage), (CoreMessage.GetMessage("Exception_2304")), MessageBoxButton.OK, MessageBoxImage.Error));
                return false;
            }
        }

        /// <summary>
        /// Shows the information message, timed by DialogCloseTimeInformation or modal, and then
        /// opens the receipt. AuthMode goes in as PreAuthMode, while PayMethod and PayTimes are not
        /// passed.
        /// </summary>
        private void ShowReceiptController()
        {
            string info_timer = SettingsXML.Value.BasicSettings.DialogCloseTimeInformation;
            if (info_timer != null && !string.IsNullOrEmpty(info_timer))
            {
                Task.Run(ShowInformationMessage).Wait(int.Parse(info_timer) * 1000);
                ShowMessages.CloseMessage();
            }
            else
            {
                ShowMessages.ShowMessage((CoreMessage.GetMessage("Information_3101")), (CoreMessage.GetMessage("Information_3104")), MessageBoxButton.OK, MessageBoxImage.Information);
            }

            ReceiptViewController controller = new ReceiptViewController();
            controller.TerminalSerial = TerminalSerial;
            controller.Amount = Amount;
            controller.ReceiptNum = ReceiptNum;
            controller.PayId = PayId;
            controller.PreAuthMode = AuthMode;
            controller.ProcessDay = ProcessDay;
            controller.TransactionState = TransactionState;
            controller.Execute();
        }

        /// <summary>
        /// Static so that Task.Run can run it while ExecuteController waits for the configured
        /// time.
        /// </summary>
        private static void ShowClosingMessage()
        {
            ShowMessages.ShowMessage((CoreMessage.GetMessage("Information_2201")), (CoreMessage.GetMessage("Exception_2304")), MessageBoxButton.OK, MessageBoxImage.Warning);
        }
        private static void ShowInformationMessage()
        {
            ShowMessages.ShowMessage((CoreMessage.GetMessage("Information_3101")), (CoreMessage.GetMessage("Information_3104")), MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }
}
