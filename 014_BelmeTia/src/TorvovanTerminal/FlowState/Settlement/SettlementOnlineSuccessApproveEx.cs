/*
 * Reports an online-approved transaction to the server. On a success code it routes the flow to
 * signature or receipt; on any failure it ends at the top menu. Execute casts Args into OwnArgs
 * and calls OnlineSuccessApi, which builds the signature flag, posts, and passes the reply to its
 * TypeResponseData overload. That overload parses the reply and asks
 * SetOnlineFailureWithAPIResult, which stores the process day and session id only on success. The
 * success path and Next both send the same Args to SettlementSendLog but differ in AfterType and
 * in the last state raised, ReceivedResponse or Error.
 */
#region Namespace
using System;
using System.Net;
using System.Windows;
using System.Collections.Generic;

using EMVCore.Common;
using BelmeTia.Common;
using BelmeTia.Others.Http;
using BelmeTia.Utility;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Settlement;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.Others.Utility;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState.Common;
#endregion

namespace BelmeTia.TorvovanTerminal.FlowState.Settlement
{

	/// <summary>
	/// 決済
	/// オンライン承認への拡張クラス
	/// </summary>
	public class SettlementOnlineSuccessApproveEx : EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementOnlineSuccessApprove
	{
		#region Private Field
		/// <summary>
		/// 決済コンテキストパラメータ
		/// </summary>
		private SettlementStateArgs _ownArgs;
		#endregion

		#region Public property
		/// <summary>
		/// 決済コンテキストパラメータ
		/// </summary>
		public new SettlementStateArgs OwnArgs
		{
			// Hides the base member with new; set in Execute before any other method uses it.
			get{ return _ownArgs; }
			set{ _ownArgs = value;}
		}
		#endregion

		#region Private Method

		/// <summary>
		/// オンライン成功 後処理 
		/// </summary>
		/// <param name="res">メッセージボックス</param>
		void OnlineApi(MessageBoxResult res)
		{
			// -------------------------------------------
			// 通信中インジケータの非表示
			// -------------------------------------------
			CallBack.CloseIndicator();

			// -------------------------------------------
			// 後続処理（失敗時の後続）
			// -------------------------------------------
			this.Next();
		}
		#endregion

		#region Public Method
		/// <summary>
		/// 処理実行
		/// </summary>
		public override void Execute(){
			// 受信タイプを設定
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.None;

			// コンテキスト取得
			this.OwnArgs = (SettlementStateArgs)this.Args;

			// 実行状態
			State = FlowStateResult.RequestState.WaitResponse;

			// オンライン処理
			this.OnlineSuccessApi();
		}

        /// <summary>
        /// オンライン成功（PAW）
        /// </summary>
        private void OnlineSuccessApi()
        {
            // -------------------------------------------
            // 通信中インジケータの表示
            // -------------------------------------------
            CallBack.ShowIndicator(CoreMessage.GetMessage("IDS_COM_INDICATOR_COMMUNICATING"), false);

            // -------------------------------------------
            // コンテキストからパラメータを取得して、通信開始
            // -------------------------------------------
            TransactionStateArgs ownArgs = OwnArgs.TransactionState;

            // -------------------------------------------
            // 送信データセット
            // -------------------------------------------

            string signiture = ownArgs.NeedsSign ? MPIConstant.SIGNREQUIREMENT_YES : MPIConstant.SIGNREQUIREMENT_NO;

            // -------------------------------------------
            // HTTP通信を実行
            // -------------------------------------------
            HttpCommunicationEx exec = HttpCommunicationAPIUtilEx.HttpCommunicationWithOnlineSuccessApprove(
              Convert.ToBase64String(ownArgs.SecondAC),
              ownArgs.ReceiptNum,
              ownArgs.Amount.ToString(),
            MPIConstant.ONLINE_SUCCESS_APPROVE,
            signiture);

            // -------------------------------------------
            // 受信データ
            // -------------------------------------------
            TypeResponseData sendData = exec.ExecutePost();
            // The post has already run here. Convert.ToBase64String above throws
            // ArgumentNullException on a null SecondAC, so this step needs SecondAC to be set.
            this.OnlineSuccessApi(sendData);
        }

        /// <summary>
        /// オンライン成功（PAW）後処理 
        /// </summary>
        /// <param name="sendData">送信データ</param>
        void OnlineSuccessApi(TypeResponseData sendData)
        {
            // -------------------------------------------
            // 通信中インジケータの非表示
            // -------------------------------------------
            CallBack.CloseIndicator();

            // -------------------------------------------
            // 処理失敗時
            // -------------------------------------------
            if (!sendData.Result)
            {
                // Whatever button the user presses, OnlineApi does not look at it; Next sends the
                // flow to the top menu with an Error last state.
                this.OnlineApi(ShowMessages.ShowMessage(string.Format("{0}{1}{2}", CoreMessage.GetMessage("IDS_ERR_ONLINE_CHK"), Environment.NewLine, sendData.ErrMsg), CoreMessage.GetMessage("IDS_ERROR_TITLE")));
            }
            else if (sendData.StatusCode == HttpStatusCode.RequestTimeout)
            {

                // A RequestTimeout status gets the same message and outcome as a failed post.
                this.OnlineApi(ShowMessages.ShowMessage(string.Format("{0}{1}{2}", CoreMessage.GetMessage("IDS_ERR_ONLINE_CHK"), Environment.NewLine, sendData.ErrMsg), CoreMessage.GetMessage("IDS_ERROR_TITLE")));
            }
            else
            {
                // Reached only for a completed post whose status is not RequestTimeout.
                XMLParserEx parser = new XMLParserEx();

                // -------------------------------------------
                // レスポンスデータを通常データと拡張データ（XML）に分割
                // -------------------------------------------
                TypeResultData resultData = parser.GetResponseData(sendData.Contents);

                // -------------------------------------------
                // 本体エラーコードをもとに制御する
                // -------------------------------------------
                if (this.SetOnlineFailureWithAPIResult(resultData))
                {
                    // -------------------------------------------
                    // 成功（正常終了）
                    // -------------------------------------------

                    this.OwnArgs.AfterType = (this.OwnArgs.TransactionState.NeedsSign)
                        ? SettlementStateArgs.SettlementAfterType.Sign
                        : SettlementStateArgs.SettlementAfterType.Receipt;

                    // -------------------------------------------
                    // ログ出力
                    // -------------------------------------------
                    FlowStateResult result = this.Result;
                    // On the approval path, the AfterType chosen just above (Sign when a signature
                    // is needed, otherwise Receipt) travels with Args through SettlementSendLog.
                    result.NextFlow = new EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementSendLog();
                    result.NextArgs = this.Args;
                    result.Continuation = true;

                    // Raised with ReceivedResponse. This path does not go through Next, so
                    // AfterType is not overwritten with TopMenu.
                    RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
                }
                else
                {
                    // A non-success code shows the server message under the stop title, then ends
                    // like a transport failure.
                    this.OnlineApi(ShowMessages.ShowMessage(resultData.ErrorMessage, CoreMessage.GetMessage("IDS_ERROR_STOP_TITLE")));
                }
            }
        }

        /// <summary>
        /// オンライン成功（PAW） 後処理
        /// </summary>
        /// <param name="resultData">api結果データ</param>
        /// <returns>仮伝票が成功したか</returns>
        bool SetOnlineFailureWithAPIResult(TypeResultData resultData)
        {
            // -------------------------------------------
            // API結果データをもとに画面（ステータスバー）変更
            // サーバサイド制御変更に伴い、エラー発生時は処理を中断する
            // -------------------------------------------
            string result = resultData.ResultCd;
            TransactionStateArgs ownArgs = OwnArgs.TransactionState;

            // Element 1 is the text between the first and second hyphen, so "A-B-C" gives "B";
            // without a hyphen the index throws.
            string[] retCode = result.Split('-');

            // contextを設定
            Dictionary<string, string> context = new Dictionary<string, string>();
            foreach (System.Collections.DictionaryEntry node in resultData.ResultData)
            {
                // Every ResultData entry needs a distinct key and a non-null value, or Add or
                // ToString throws.
                context.Add(node.Key.ToString(), node.Value.ToString());
            }

            // -------------------------------------------
            // 本体エラーコードをもとに制御する
            // -------------------------------------------
            if (retCode[1].Equals(HttpPawConstant.DEFAULT_00))
            {
                // The process date from the reply is parsed by StringUtility.ConvertToDateTime and
                // stored as eight digits, year then month then day; a missing entry throws
                // KeyNotFoundException.
                ownArgs.ProcessDay = StringUtility.ConvertToDateTime(context[MPIConstant.HTT_USE_PROCESSDATE].ToString()).ToString("yyyyMMdd");
                // The session id is refreshed only on a success code.
                AppDelegate.SessionId = context[MPIConstant.HTT_USE_SESSION_ID];
                return true;
            }
            else
            {
                // On failure nothing is written to ownArgs or to the session.
                return false;
            }
        }

		/// <summary>
		/// 後続処理（次フローへ）
		/// </summary>
		private void Next()
		{
			// Every failure route of this class lands here and sets AfterType to TopMenu.
			this.OwnArgs.AfterType= SettlementStateArgs.SettlementAfterType.TopMenu;

			// -------------------------------------------
			// ログ出力
			// -------------------------------------------
			FlowStateResult result = this.Result;
			result.NextFlow = new EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementSendLog();
			result.NextArgs = this.Args;
			result.Continuation = true;
			
            // Raised with Error as the last state, whereas the approval path raises
            // ReceivedResponse.
            RaiseResultWithLastState(FlowStateResult.RequestState.Error);
		}

		#endregion
	}
}
