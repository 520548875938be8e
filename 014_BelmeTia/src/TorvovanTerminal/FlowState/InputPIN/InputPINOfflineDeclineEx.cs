/*
 * Posts an offline-decline notice for a PIN-entry transaction to the server and routes the flow by
 * the answer. Execute stores the state args and calls the parameterless DecindAuth, which sends
 * FirstAC, the receipt number and the amount. The TypeResponseData overload then checks the
 * transport outcome, and the TypeResultData overload checks the result code. Success hands the
 * same args on to InputPINSendLog; any failure shows a message box and then ends the flow through
 * GoExitFlowState with a Cancel state.
 */
using System;
using System.Net;
using System.Collections;
using System.Collections.Generic;

using EMVCore.Common;
using EMVCore.TorvovanTerminal.Others;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.InputPIN;
using EMVCore.TorvovanTerminal.TorvovanManager;

using BelmeTia.Common;
using BelmeTia.Others.Http;
using BelmeTia.Utility;
namespace BelmeTia.TorvovanTerminal.FlowState.InputPIN
{
    /// <summary>
    /// PIN入力処理拡張
    /// </summary>
    public class InputPINOfflineDeclineEx : InputPINOfflineDecline
    {
        /// <summary>
        /// 所持しているクラスのデータ
        /// </summary>
        private InputPINStateArgs _ownArgs;

        /// <summary>
        /// 未使用
        /// </summary>
        public InputPINOfflineDeclineEx()
            : base()
        {

        }

        // ======================================================================
        #region プロパティ

        /// <summary>
        /// 所持データを返却する
        /// </summary>
        public InputPINStateArgs OwnArgs
        {
            get { return _ownArgs; }
            // Execute overwrites this with the cast state args, so a value set beforehand does not
            // survive a run.
            set { _ownArgs = value; }
        }

        #endregion

        // ======================================================================
        #region プロセス処理

        /// <summary>
        /// メッセージボックスが閉じられた後の処理
        /// </summary>
        /// <param name="boxResult"></param>
        private void AfterTimeoutMsgBox(System.Windows.MessageBoxResult boxResult)
        {
            // The box result is ignored: every path through here closes the progress indicator and
            // then leaves the flow, whatever button was pressed.
            CallBack.CloseIndicator();
            //終了時遷移
            GoExitFlowState();
        }

        /// <summary>
        /// 開始処理
        /// </summary>
        public override void Execute()
        {
            base.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;
            // The cast assumes the args passed to this state are InputPINStateArgs; any other type
            // throws InvalidCastException here.
            this.OwnArgs = (InputPINStateArgs)base.Args;

            //実行状態を更新
            this.State = FlowStateResult.RequestState.WaitResponse;

            DecindAuth();
        }

        /// <summary>
        ///  オフライン取引失敗（事実上のレシート通知）
        /// </summary>
        private void DecindAuth()
        {
            // The indicator shown here is closed by the response overload, which runs right after
            // the post below returns, and again in AfterTimeoutMsgBox on failures.
            CallBack.ShowIndicator(CoreMessage.GetMessage("CommunicatingWithFEPAPI"), false);

            TransactionStateArgs callerArgs = this.OwnArgs.TransactionState;
            // A null or empty ReceiptNum is sent as an empty string; FirstAC must be non-null,
            // since Convert.ToBase64String throws on null.
            HttpCommunicationEx http = HttpCommunicationAPIUtilEx.HttpCommunicationWithOfflineDecline(Convert.ToBase64String(callerArgs.FirstAC),
                                                                                                       string.IsNullOrEmpty(callerArgs.ReceiptNum) ? string.Empty : callerArgs.ReceiptNum,
                                                                                                       callerArgs.Amount.ToString(),
                                                                                                       MPIConstant.OFFLINE_FAILURE_DECLINE,
                                                                                                       string.Empty);
            TypeResponseData response = http.ExecutePost();
            // Control passes straight to the overload that takes the response, so the whole
            // exchange runs inside Execute.
            DecindAuth(response);
        }

        /// <summary>
       /// オフライン取引失敗（事実上のレシート通知）
        /// </summary>
        /// <param name="response"></param>
        private void DecindAuth(TypeResponseData response)
        {
            CallBack.CloseIndicator();

            // A failed transport and a RequestTimeout status are handled the same way: one
            // server-error message, then exit without parsing the body.
            if (!response.Result)
            {
                //表示メッセージ『サーバ通信エラー』
                //表示タイトル「上記２」
                AfterTimeoutMsgBox(ShowMessages.ShowMessage(CoreMessage.GetMessage("CommunicationErrorForServer"),
                                                    CoreMessage.GetMessage("TitleAuthOfflineOut")));
                return;
            }

            //通信の結果がErrorだった場合
            if (response.StatusCode == HttpStatusCode.RequestTimeout)
            {
                //表示メッセージ『サーバ通信エラー』
                //表示タイトル「上記２」
                AfterTimeoutMsgBox(ShowMessages.ShowMessage(CoreMessage.GetMessage("CommunicationErrorForServer"),
                                                    CoreMessage.GetMessage("TitleAuthOfflineOut")));
                return;
            }

            //通信結果の確認
            XMLParserEx xmlParser = new XMLParserEx();
            TypeResultData result = xmlParser.GetResponseData(response.Contents);

            // Only a success result continues; on failure the result overload has already shown
            // its message and ended the flow, so nothing more is done here.
            if (DecindAuth(result))
            {
                //売上ログ送信へ
                FlowStateResult rt = base.Result;
                // The next state receives the unchanged args, so the transaction state read here
                // stays available to it.
                rt.NextFlow = new EMVCore.TorvovanTerminal.FlowState.InputPIN.InputPINSendLog();
                rt.NextArgs = base.Args;
                rt.Continuation = true;
                base.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
            }
        }

        /// <summary>
        /// オフライン取引失敗（事実上のレシート通知）
        /// </summary>
        /// <param name="result"></param>
        /// <returns></returns>
        private bool DecindAuth(TypeResultData result)
        {
            //▼▼▼_A系JCN処理_I
            Dictionary<string, string> DictResponseData;
            string[] strResultCd;
            // Only the second '-' separated segment is tested: for a code "A-B-C" it is "B". A
            // code without '-' leaves one element, and the index below throws
            // IndexOutOfRangeException.
            strResultCd = result.ResultCd.Split('-');

            //1. 連想配列化
            DictResponseData = new Dictionary<string, string>();
            foreach (DictionaryEntry entry in result.ResultData)
            {
                // Keys and values are turned into strings; Dictionary.Add throws ArgumentException
                // if two entries give the same key text.
                DictResponseData.Add(entry.Key.ToString(), entry.Value.ToString());
            }
            //▲▲▲_A系JCN処理_I

            if (strResultCd[1].Equals(HttpPawConstant.DEFAULT_00))
            {
                //取引状態引継ぎ
                TransactionStateArgs callerArgs = this.OwnArgs.TransactionState;
                // i-Pad対応のため追加_S
                AppDelegate.SessionId = DictResponseData["session"];
                // i-Pad対応のため追加_E
                return true;
            }

            //売上送信に失敗した場合は、『売上ログ送信』に行かずに終了
            //表示メッセージ『サーバでエラー検出しました』
            //表示タイトル「上記２」
            AfterTimeoutMsgBox(ShowMessages.ShowMessage(result.ErrorMessage,
                                                CoreMessage.GetMessage("TitleAuthOfflineOut")));

            // Returning false tells the caller not to raise a next state, because the message box
            // has already led to GoExitFlowState.
            return false;
        }

        /// <summary>
        /// 終了時遷移
        /// </summary>
        private void GoExitFlowState()
        {

            FlowStateResult rt = base.Result;
            rt.NextArgs = base.Args;
            // No NextFlow is assigned here; the args are passed on, marked Treated, and the result
            // is raised with a Cancel state.
            rt.Treated = true;
            base.RaiseResultWithLastState(FlowStateResult.RequestState.Cancel);

        }

        #endregion

    }
}
