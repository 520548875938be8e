/*
 * Runs one step of a card-read flow. Unless the flow type is Cancel, it posts the card's eTrack2
 * bytes as Base64 to a forward HTTP API and parses the XML reply. It then either stores the
 * returned forward data or shows an error dialog. Execute registers SolicitedResponse and
 * UnSolicitedResponse with the terminal manager and sets State to WaitResponse before the request;
 * those handlers act only in that state and turn terminal errors into dialogs. Error dialogs that
 * are shown pass their button result to MessageBoxlResultCheck, which reads the eMVForwardFlow
 * value set just before the dialog to decide how to continue. Each path that moves on ends in
 * RaiseResultWithLastState, mostly through gotoNextFlow, which picks the next flow from the flow
 * type, card type and SendLog.
 */
using System;
using System.Net;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using BelmeTia.Common;
using BelmeTia.Others.Http;
using BelmeTia.Utility;

/// <summary>
/// Forward連携処理
/// </summary>
namespace BelmeTia.TorvovanTerminal.FlowState.SwipeOrInsert
{
    /// <summary>
    /// State, Args, Result, TorvovanManager, CallBack and RaiseResultWithLastState are inherited
    /// members used here. The class itself keeps only the chosen error path and the cast state
    /// arguments between calls.
    /// </summary>
    public class SwipeOrInsertGetForwardEx : HttpFlowState
    {
        /// <summary>
        /// Records which error path raised the current dialog, so MessageBoxlResultCheck, which
        /// receives only the button result, knows how to continue.
        /// </summary>
        private enum EMVForwardFlow : uint
        {
            /// <summary>
            /// Also the field's default before any Set call; MessageBoxlResultCheck does nothing
            /// for this value.
            /// </summary>
            initFlow = 0,
            emvError = 1,
            withComTimeOut = 2,
            expiredFlow = 3,
            withErrForward = 4
        }

        /// <summary>
        /// Set immediately before each dialog is shown; no code in this class sets it back to
        /// initFlow.
        /// </summary>
        private EMVForwardFlow eMVForwardFlow;
        /// <summary>
        /// Filled in Execute from base.Args; doForwardApi, ResultCodeCheck, MessageBoxlResultCheck
        /// and gotoNextFlow all read or write it, so Execute must run before any of them.
        /// </summary>
        private SwipeOrInsertStateArgs swipeOrInsertState;

        public SwipeOrInsertGetForwardEx() : base()
        {
        }

        /// <summary>
        /// エラーフラグを設定します。
        /// </summary>
        /// <param name="flow">設定したいエラーフラグ</param>
        private void SetEMVForwardFlow(EMVForwardFlow flow)
        {
            this.eMVForwardFlow = flow;
        }

        /// <summary>
        /// エラーフラグを取得します
        /// </summary>
        /// <returns>エラーフラグ</returns>
        private EMVForwardFlow GetEMVForwardFlow()
        {
            return this.eMVForwardFlow;
        }

        private void SetSwipeOrInsertState(SwipeOrInsertStateArgs state)
        {
            this.swipeOrInsertState = state;
        }
        
        private SwipeOrInsertStateArgs GetSwipeOrInsertState()
        {
            return this.swipeOrInsertState;
        }

        // Messageboxのチェック呼び出し
        private void MessageBoxlResultCheck(System.Windows.MessageBoxResult mbResult)
        {
            // When the base state is Error, the dialog result is ignored and no next flow is
            // raised from here.
            if (base.State == FlowStateResult.RequestState.Error)
            {
                return;
            }
            // Every value except initFlow ends the same way: AfterType TopMenu, SendLog true, then
            // gotoNextFlow. With SendLog set, a non-IC card in a Settlement or Cancel flow gets
            // SwipeOrInsertSendLog as its next flow.
            switch (this.GetEMVForwardFlow())
            {
                case EMVForwardFlow.withComTimeOut:
                case EMVForwardFlow.withErrForward:
                    this.GetSwipeOrInsertState().AfterType = SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.TopMenu;
                    this.GetSwipeOrInsertState().SendLog = true;  
                    gotoNextFlow();
                    return;
                // Whether the user pressed OK or Cancel, both branches set the same values, so the
                // button only closes the dialog.
                case EMVForwardFlow.expiredFlow:
                    // Cancel押下
                    if (mbResult == System.Windows.MessageBoxResult.Cancel)
                    {
                        this.GetSwipeOrInsertState().AfterType = SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.TopMenu;
                        this.GetSwipeOrInsertState().SendLog = true;
                    }
                    else
                    {
                        // 特定有効期限切れエラー
                        this.GetSwipeOrInsertState().AfterType = SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.TopMenu;
                        this.GetSwipeOrInsertState().SendLog = true;
                    }
                    gotoNextFlow();
                    return;
                case EMVForwardFlow.emvError:
                    this.GetSwipeOrInsertState().AfterType = SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.TopMenu;
                    this.GetSwipeOrInsertState().SendLog = true;
                    gotoNextFlow();
                    return;
                // initFlow leaves the flow where it is; nothing is raised.
                case  EMVForwardFlow.initFlow:
                     break;
            }
        }

        /// <summary>
        /// Called by the terminal manager for replies to requests; ignored unless State is
        /// WaitResponse, which only Execute's non-Cancel path sets here.
        /// </summary>
        public void SolicitedResponse(
            EAManager torvovan,
            ResponseData response)
        {
            if (base.State != FlowStateResult.RequestState.WaitResponse)
            {
                return;
            }

            // A successful reply does nothing here; a failed one shows an EMV error dialog and,
            // through MessageBoxlResultCheck, moves to the top menu.
            if (!response.IsSuccess())
            {
                // エラー
                uint sw = BinaryUtil.IntWithHexString(response.SW());
                // The status word is read as a hex string. 0x9f41 and every other value take the
                // same dialog text and the same flow value.
                if (sw == 0x9f41)
                {
                    this.SetEMVForwardFlow(EMVForwardFlow.emvError);
                    this.MessageBoxlResultCheck(EMVCore.Common.ShowMessages.ShowMessage(
                        EMVCore.Common.CoreMessage.GetMessage(
                            CoreMessageConstant.CM9_02),
                            EMVCore.Common.CoreMessage.GetMessage(
                                CoreMessageConstant.CM4_02)));
                }
                else
                {
                    this.SetEMVForwardFlow(EMVForwardFlow.emvError);
                    this.MessageBoxlResultCheck(EMVCore.Common.ShowMessages.ShowMessage(
                        EMVCore.Common.CoreMessage.GetMessage(
                            CoreMessageConstant.CM9_02),
                            EMVCore.Common.CoreMessage.GetMessage(
                                CoreMessageConstant.CM4_02)));
                }
            }
        }

        /// <summary>
        /// Handles messages the terminal sends on its own. During WaitResponse, each one leads to
        /// an error dialog, because the switch below has no success case.
        /// </summary>
        public void UnSolicitedResponse(
            EAManager torvovan,
            ResponseData response)
        {
            if (base.State != FlowStateResult.RequestState.WaitResponse)
            {
                return;
            }

            // When the Status_Code TLV is missing, null is passed on as the raw bytes.
            TLVObject statusCodeTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Status_Code);

            // エラー通知
            byte[] error = (statusCodeTlv == null) ? null : statusCodeTlv.RawData; 
            byte errorByte = BinaryUtil.ByteWithBytes(error);
            // Codes 0A and 0B count as a communication timeout and get the CM9_00 text; any other
            // byte is treated as an EMV error with the CM9_02 text.
            switch (errorByte)
            {
                case MPIConstant.MPI_CODE_0A:
                case MPIConstant.MPI_CODE_0B:
                        // 通信タイムアウト
                        this.SetEMVForwardFlow(EMVForwardFlow.withComTimeOut);
                        this.MessageBoxlResultCheck(EMVCore.Common.ShowMessages.ShowMessage(
                            EMVCore.Common.CoreMessage.GetMessage(
                                CoreMessageConstant.CM9_00),
                                EMVCore.Common.CoreMessage.GetMessage(
                                    CoreMessageConstant.CM4_02)));
                        break;
                default:
                        // その他のエラー
                        this.SetEMVForwardFlow(EMVForwardFlow.emvError);
                        this.MessageBoxlResultCheck(EMVCore.Common.ShowMessages.ShowMessage(
                            EMVCore.Common.CoreMessage.GetMessage(
                                CoreMessageConstant.CM9_02),
                                EMVCore.Common.CoreMessage.GetMessage(
                                    CoreMessageConstant.CM4_02)));
                        break;
            }
        }

        // SwipeOrInsertから最初に呼ばれるメソッド
        public override void Execute()
        {
            // 通知
            base.TorvovanManager.SetSolicitedResponseDidReceive(this.SolicitedResponse);
            // Both handlers are registered before State turns to WaitResponse; they check that
            // state themselves and act only once it is set.
            base.TorvovanManager.SetUnSolicitedResponseDidReceive(this.UnSolicitedResponse);

            // レスポンスを受け取る準備をする
            base.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;

            // 画面の遷移種別を判定する
            this.SetSwipeOrInsertState((SwipeOrInsertStateArgs)base.Args) ;

            // フォワードEMVのを判定する
            if (this.GetSwipeOrInsertState().FlowType == SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Cancel)
            {
                // Forward連携なし
                this.GetSwipeOrInsertState().AfterType = SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.NoSettlement;
                // A Cancel flow never calls the forward API: AfterType becomes NoSettlement and
                // gotoNextFlow picks the abort or log step.
                gotoNextFlow();
            }
            else
            {
                // Set before the HTTP call so that terminal responses arriving during or after it
                // are handled by SolicitedResponse and UnSolicitedResponse.
                base.State = FlowStateResult.RequestState.WaitResponse;
                // forward取得
                doForwardApi();
            }
        }

        /// <summary>
        /// Forward取得
        /// </summary>
        private void doForwardApi()
        {
            // インジケータ表示
            CallBack.ShowIndicator(EMVCore.Common.CoreMessage.GetMessage(
                CoreMessageConstant.CM_FORWARD_CONNECTING), false);

            //ForwardAPI利用
            HttpCommunicationEx api = HttpCommunicationAPIUtilEx.HttpCommunicationWithForwardEMV(
                Convert.ToBase64String(this.GetSwipeOrInsertState().TransactionState.eTrack2));
            // ExecutePost returns the reply directly. The indicator shown above stays up until one
            // of the failure branches below, or ResultCodeCheck, closes it.
            TypeResponseData response = api.ExecutePost();
            XMLParserEx xmlParser = new XMLParserEx();
            TypeResultData resultData = xmlParser.GetResponseData(response.Contents);

            // 失敗時
            if (response.Result == false)
            {
                // On transport failure, the message is shown as is (messageOnly true).
                // MessageBoxResult sets expiredFlow, which leads to the top menu with logging.
                CallBack.CloseIndicator();
                this.MessageBoxResult(EMVCore.Common.CoreMessage.GetMessage(
                    CoreMessageConstant.CM_FORWARD_CONNECTION_ERROR), true);
                return;
            }

            // 通信タイムアウトの場合
            if (String.Equals(response.StatusCode, System.Net.HttpStatusCode.RequestTimeout))
            {
                CallBack.CloseIndicator();
                this.MessageBoxResult(EMVCore.Common.CoreMessage.GetMessage(
                    CoreMessageConstant.CM_FORWARD_CONNECTION_ERROR), true);
                return;
            }

            // メッセージが正常の場合 OK
            if (this.ResultCodeCheck(resultData))
            {
                // Only a Settlement flow continues with AfterType Forward. It raises the result
                // without touching NextFlow, so the NextFlow that Result already holds is used.
                if (this.GetSwipeOrInsertState().FlowType == SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement)
                {
                    this.GetSwipeOrInsertState().AfterType = SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.Forward;
                    FlowStateResult result = this.Result;
                    result.NextArgs = this.Args;
                    result.Continuation = true;
                    this.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
                    return;
                }
                // For a flow type that is neither Settlement nor Cancel, gotoNextFlow leaves
                // NextFlow unchanged and only sets NextArgs and Continuation.
                this.GetSwipeOrInsertState().AfterType = SwipeOrInsertStateArgs.SwipeOrInsertAfterTypes.NoSettlement;
                if (this.GetSwipeOrInsertState().FlowType == SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Cancel)
                {
                    this.GetSwipeOrInsertState().SendLog = true;
                }
                gotoNextFlow();
            }
        }

        /// <summary>
        /// ResultCode処理
        /// </summary>
        /// <param name="resultData"></param>
        private bool ResultCodeCheck(TypeResultData resultData)
        {
            // Closes the indicator for every result code, so doForwardApi does not close it again
            // after a parsed reply.
            CallBack.CloseIndicator();
            // For a code shaped like 00000-00-00, Split gives three parts, and only the middle one
            // (index 1) decides the branch. The whole code is compared only in the final branch.
            String resultCode = resultData.ResultCd;
            // 「メッセージコード：00000-00-00」に分割する
            String[] codeArray = resultCode.Split('-');
            // 「00000-00-00」の場合
            if (String.Equals(codeArray[1], (HttpPawConstant.DEFAULT_00) ))
            {
                // 関連データをStateに保持する
                this.GetSwipeOrInsertState().TransactionState.Forward = resultData.ResultData;
                // Forwardの方式を保持する
                this.GetSwipeOrInsertState().PayMethod = resultData.ResultData[AppConstant.KEY_PAY_METHOD].ToString();
                // ResultData is indexed by the pay method and pay times keys, and each value is
                // converted with ToString; the forward data is stored on TransactionState first.
                this.GetSwipeOrInsertState().PayTimes = resultData.ResultData[AppConstant.KEY_PAY_TIMES].ToString();
                // True lets doForwardApi set AfterType and raise the next step itself.
                return true;
            }
            else if (String.Equals(codeArray[1], (HttpPawConstant.DEFAULT_02)))
            {
                // 特定エラーコードの判定
                this.MessageBoxResult(resultData.ErrorMessage, false);
            }
            // それ以外のコードの場合
            else
            {
                String errorMessage = String.Empty;
                // Any middle segment other than the two above is treated as a forward-side error.
                // withErrForward makes the dialog end at the top menu with logging.
                this.SetEMVForwardFlow(EMVForwardFlow.withErrForward);
                // This one full code gets a fixed local message. Codes not matched here show the
                // server's own text.
                if (resultCode.Equals(HttpPawConstant.DEFAULT_00001_09_00002))
                {
                    errorMessage = EMVCore.Common.CoreMessage.GetMessage(
                            CoreMessageConstant.CM9_05);
                }
                // 未定義エラー
                else
                {
                    errorMessage = resultData.ErrorMessage;
                }
                // forward側のエラー 
                this.MessageBoxlResultCheck(EMVCore.Common.ShowMessages.ShowMessage(errorMessage,
                            EMVCore.Common.CoreMessage.GetMessage(
                                CoreMessageConstant.CM4_02)));
            }
            // False is returned for both error branches. doForwardApi then does nothing further,
            // because the dialog path has already raised the next step through
            // MessageBoxlResultCheck unless State is Error.
            return false;
        }

        /// <summary>
        /// 再試行メッセージ
        /// </summary>
        /// <param name="message">メッセージ</param>
        /// <param name="messageOnly">メッセージをそのまま表示するか</param>
        private void MessageBoxResult(String message, bool messageOnly)
        {
            // Every caller ends in expiredFlow, whatever the cause: transport failure, timeout or
            // the second result code.
            this.SetEMVForwardFlow(EMVForwardFlow.expiredFlow); 
            if (!messageOnly)
            {
                // With messageOnly false, the message is placed into the AppConstant.DEFAULT_04
                // format together with a line break and the CM9_08 text.
                message = String.Format(
       AppConstant.DEFAULT_04,
                        message, 
                        Environment.NewLine,
                        EMVCore.Common.CoreMessage.GetMessage(
                            CoreMessageConstant.CM9_08));
            }
            // OK and Cancel are offered, but MessageBoxlResultCheck treats both the same for
            // expiredFlow.
            this.MessageBoxlResultCheck(EMVCore.Common.ShowMessages.ShowMessage(message,
                            EMVCore.Common.CoreMessage.GetMessage(
                                CoreMessageConstant.CM4_02),
                                 System.Windows.MessageBoxButton.OKCancel,
                                System.Windows.MessageBoxImage.Warning));
        }

        /// <summary>
        /// 次の画面へ遷移
        /// </summary>
        private void gotoNextFlow()
        {
            // Result is changed in place and then raised. NextArgs and Continuation are set on
            // every call, but NextFlow only in the cases below.
            FlowStateResult result = this.Result;

            // 取引種別
            if (this.GetSwipeOrInsertState().FlowType == SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement)
            {
                // ICカードの場合
                if (this.GetSwipeOrInsertState().TransactionState.CardType == TransactionStateArgs.CardTypes.IC_IC)
                {
                    // An IC card in a settlement goes to the abort step regardless of SendLog.
                    result.NextFlow = new SwipeOrInsertAbortTransaction();
                }
                // Stripeの場合
                else
                {
                    // For other card types with SendLog not true, no NextFlow is set here.
                    // Execute's Cancel path, for example, does not set SendLog itself.
                    if (this.GetSwipeOrInsertState().SendLog == true)
                    {
                        result.NextFlow = new SwipeOrInsertSendLog();
                    }
                }
            }
            // 取引種別
            else if (this.GetSwipeOrInsertState().FlowType == SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Cancel)
            {
                // ICカードの場合
                if (this.GetSwipeOrInsertState().TransactionState.CardType == TransactionStateArgs.CardTypes.IC_IC)
                {
                    // A Cancel flow with an IC card uses the no-settlement abort variant.
                    result.NextFlow = new SwipeOrInsertAbortTransactionNoSettlement();
                }
                // Stripeの場合
                else
                {
                    if (this.GetSwipeOrInsertState().SendLog == true)
                    {
                        result.NextFlow = new SwipeOrInsertSendLog();
                    }
                }
            }
            result.NextArgs = this.Args;
            result.Continuation = true;
            // Raised as ReceivedResponse on every path through this method.
            this.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }
    }
}
