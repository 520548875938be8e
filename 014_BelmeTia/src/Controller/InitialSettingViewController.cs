/*
 * Authenticates the terminal against the server. StartController clears the stored shop and user
 * data, creates an EAManager and starts the AuthTerminalConnect flow. DidReceiveResult chains the
 * flows it returns; when an AuthTerminalGetDevice flow finishes, its TerminalSerial goes to
 * StartAPIExecute. StartAPIExecute fills the app settings (when Job is 0), posts the
 * authentication request, stores the parsed codes in PawAppDelegate and passes the result to
 * APIResultCallback. The static FlowState.CancelStatus, set from the indicator's cancel dialog,
 * lets the finished handler and the API path stop once the user confirms cancelling.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using EMVCore;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Login;
using EMVCore.TorvovanTerminal.Others.Http;
using BelmeTia.Common;
using BelmeTia.Others.Http;
using BelmeTia.Utility;

namespace BelmeTia.Controller
{
    /// <summary>
    /// 端末認証画面コントローラクラス
    /// </summary>
    public class InitialSettingViewController : HttpFlowState
    {
        /// <summary>
        /// Parsed server response. It is shared between StartAPIExecute and ParseResult.
        /// </summary>
        private TypeResultData _TypeResultData;
        private FlowState _CurrentFlow;
        /// <summary>
        /// Args for the authentication flows. GetAuthTerminalArgs reuses them until an error or
        /// finish handler sets them to null.
        /// </summary>
        private AuthTerminalStateArgs _FlowArgs;

        /// <summary>
        /// 識別子
        /// </summary>
        public string Identifier { get; set; }

        /// <summary>
        /// 端末名
        /// </summary>
        public string TermName { get; set; }

        /// <summary>
        /// job値を取得する。
        /// </summary>
        public int Job { get; set; }

        /// <summary>
        /// 処理の開始処理
        /// </summary>
        public void StartController()
        {
            // Clears the values from any earlier session before authenticating again.
            PawAppDelegate.ShopName = string.Empty;
            PawAppDelegate.UserName = string.Empty;
            PawAppDelegate.BranchName = string.Empty;
            PawAppDelegate.Tel = string.Empty;
            PawAppDelegate.AutoCharge = false;
            PawAppDelegate.PrivilegeOfAppLink = false;
            PawAppDelegate.ProcessingTime = string.Empty;
            PawAppDelegate.IsSendReaderLog = string.Empty;

            FlowState flowState = new AuthTerminalConnect();

            // 端末アクセスフロー
            TorvovanManager = new EAManager();
            // There is no previous flow, so the caller name is null.
            _CurrentFlow = flowState.InitWithDelegate(DidReceiveResult, TorvovanManager, null, GetAuthTerminalArgs());

            //初期化してEXE処理を実行
            FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;
            _CurrentFlow.Execute();
        }

        private void StartAPIExecute(string identifier)
        {
            CallBack.ShowIndicator(CoreMessage.GetMessage("M_A_0001"), CancelProcessingReceived);
            List<string> macAddress;
            HttpCommunicationEx httpCom = null;
            TypeResponseData responseData;
            XMLParserEx parser;

            // Job 0 is the only case that sets up app settings and a serial; for other values the
            // settings already in PawAppDelegate are used.
            if (this.Job == 0)
            {
                macAddress = PawAppDelegate.GetMacAddress();
                if (macAddress.Count == 0)
                {
                    CallBack.CloseIndicator();
                    ShowMessages.ShowMessage(CoreMessage.GetMessage("M_A_0004"), CoreMessage.GetMessage("M_A_0003"));
                    return;
                }

                SettingDefinition.TypeInitialData initialData = SettingDefinition.GetBrandCdFromIdentifier(Identifier);
                PawAppDelegate.AppId = initialData.appId;
                PawAppDelegate.AppPass = initialData.appPass;
                // A URL already set in PawAppDelegate is kept; the identifier's value is used only
                // when it is null or empty. The same holds for DownloadURL.
                PawAppDelegate.FrameworkURL = string.IsNullOrEmpty(PawAppDelegate.FrameworkURL) ? initialData.frameworkURL : PawAppDelegate.FrameworkURL;
                PawAppDelegate.DownloadURL = string.IsNullOrEmpty(PawAppDelegate.DownloadURL) ? initialData.downloadURL : PawAppDelegate.DownloadURL;
                PawAppDelegate.BrandCd = initialData.brandCd;

                // Uses the first MAC address unless it is an empty string, in which case
                // DEFAULT_MAC_ADDRESS is used.
                PawAppDelegate.TermSerialCd = macAddress.Count >= 1 && macAddress[0].Length != 0 ? macAddress[0] : HttpPawConstant.DEFAULT_MAC_ADDRESS;

                PawAppDelegate.TermName = this.TermName;
            }
            // Job 0 sends the identifier only. Other values also send Job as text, so Job 2 sends
            // "2".
            httpCom = Job == 0 ? HttpCommunicationAPIUtilEx.HttpCommunicationWithAuthTerminalEMV(identifier) : HttpCommunicationAPIUtilEx.HttpCommunicationWithAuthTerminalEMV(identifier, Job.ToString());

            responseData = httpCom.ExecutePost();

            // A failed request and a timeout each close the indicator, show the same message and
            // stop before parsing.
            if (responseData.Result == false)
            {
                CallBack.CloseIndicator();
                ShowMessages.ShowMessage(CoreMessage.GetMessage("M_A_0007"), CoreMessage.GetMessage("M_A_0003"));
                return;
            }

            if (responseData.StatusCode == System.Net.HttpStatusCode.RequestTimeout)
            {
                CallBack.CloseIndicator();
                ShowMessages.ShowMessage(CoreMessage.GetMessage("M_A_0007"), CoreMessage.GetMessage("M_A_0003"));
                return;
            }

            parser = new XMLParserEx();
            _TypeResultData = parser.GetResponseData(responseData.Contents);

            // ParseResult shows its own error message on failure, but processing continues. The
            // callback below therefore gets the result data on success and on failure.
            ParseResult();

            //--- キャンセル押下後のスルーのための処理 ---
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }

            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
            {
                return;
            }
            //--- キャンセル押下後のスルーのための処理 ---

            CallBack.CloseIndicator();

            // Not reached once the user has confirmed a cancel.
            PawCallBack.APIResultCallback.Invoke(_TypeResultData);
        }

        private void ParseResult()
        {
            string resultCd = _TypeResultData.ResultCd;
            // Success needs exactly three hyphen-separated parts whose middle part equals
            // DEFAULT_00. "A-B" gives two parts and goes to the error branch.
            string[] resultCode = resultCd.Split('-');

            if (resultCode.Length == 3 && resultCode[1].Equals(HttpPawConstant.DEFAULT_00))
            {
                PawAppDelegate.ShopCd = _TypeResultData.ResultData[HttpPawConstant.RESPONSE_SCD].ToString();
                PawAppDelegate.BrandCd = _TypeResultData.ResultData[HttpPawConstant.RESPONSE_BCD].ToString();
                PawAppDelegate.TermCd = _TypeResultData.ResultData[HttpPawConstant.RESPONSE_TCD].ToString();

                if (this.Job == 0)
                {
                    // The certification code is read only for Job 0; other jobs keep the stored
                    // one.
                    PawAppDelegate.CertificationCd = _TypeResultData.ResultData[HttpPawConstant.RESPONSE_CERTIFICATION_CD].ToString();
                }
            }
            else
            {

                CallBack.CloseIndicator();
                ShowMessages.ShowMessage(_TypeResultData.ErrorMessage, CoreMessage.GetMessage("M_A_0005"));
            }
        }

        #region フロー処理

        /// <summary>
        /// 遷移先完了通知を処理する。
        /// </summary>
        /// <param name="flowState">フロー</param>
        /// <param name="result">フロー処理結果</param>
        protected virtual void DidReceiveResult(FlowState flowState, FlowStateResult result)
        {
            // Cleared first, so only a chained next flow becomes current.
            _CurrentFlow = null;

            if (result.IsContinuation == false)
            {
                CurrentFlowDidError(flowState);     //処理中断

            }
            else if (result.NextFlow == null)
            {
                CurrentFlowDidFinished(flowState);  //現在のフローの処理が完了
            }
            else
            {
                //次のフローへ遷移する
                FlowState next = result.NextFlow;
                _CurrentFlow = next.InitWithDelegate(DidReceiveResult, TorvovanManager, flowState.ClassName(), result.NextArgs);
                _CurrentFlow.Execute();
            }
        }
        protected virtual void CurrentFlowDidError(FlowState flowState)
        {
            TorvovanManager.CloseSession();

            // Args are dropped so the next GetAuthTerminalArgs call starts from a new instance.
            _FlowArgs = null;

            //途中でコマンドを送れなかった場合は、メッセージ表示を行わない。
            if (flowState.Result.LastState == FlowStateResult.RequestState.Disconnect)
            {
                // When the state was Disconnect, only the session is closed and no message is
                // shown.
                return;
            }

            ShowMessages.ShowMessage(CoreMessage.GetMessage("M_A_0002"), CoreMessage.GetMessage("M_A_0003"));
        }
        protected virtual void CurrentFlowDidFinished(FlowState flowState)
        {
            //--- キャンセル押下後のスルーのための処理 ---
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }

            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
            {
                return;
            }
            //--- キャンセル押下後のスルーのための処理 ---

            TorvovanManager.CloseSession();

            // This is an exact type match, so only an AuthTerminalGetDevice flow leads on to the
            // API call; a subclass would not.
            if (flowState.GetType() == typeof(AuthTerminalGetDevice))
            {
                string terminalSerial = ((AuthTerminalStateArgs)flowState.Args).TerminalSerial;
                StartAPIExecute(terminalSerial);
            }

            _FlowArgs = null;
        }

        private AuthTerminalStateArgs GetAuthTerminalArgs()
        {
            if (_FlowArgs == null)
            {
                _FlowArgs = new AuthTerminalStateArgs();
            }
            // Cleared on every call so that a serial from an earlier run cannot be reused.
            _FlowArgs.TerminalSerial = null;

            return _FlowArgs;
        }
        #endregion

        /// <summary>
        /// 処理中断通知
        /// </summary>
        private void CancelProcessingReceived()
        {
            CallBack.CloseIndicator();
            // WAIT while the dialog is open lets the pending paths call CancelStatusWait before
            // checking for CANCEL.
            FlowState.CancelStatus = FlowState.FlowStateCancelStatus.WAIT;
            if (ShowMessages.ShowMessage(CoreMessage.GetMessage("M_A_0006"), CoreMessage.GetMessage("M_A_0008"), MessageBoxButton.OKCancel) == MessageBoxResult.OK)
            {
                FlowState.CancelStatus = FlowState.FlowStateCancelStatus.CANCEL;
            }
            else
            {
                // On Cancel the status goes back to NONE, and the indicator is shown again with
                // this same handler, so it can be cancelled again.
                FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;
                CallBack.ShowIndicator(CoreMessage.GetMessage("M_A_0001"), CancelProcessingReceived);
            }
        }
    }
}
