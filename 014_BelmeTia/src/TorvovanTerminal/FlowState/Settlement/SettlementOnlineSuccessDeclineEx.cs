/*
 * Sends the notice for a transaction that was declined after a completed online exchange, then
 * lets the user choose between going back to pre-settlement and the top menu. Execute casts Args
 * into OwnArgs and calls OnlineSuccessApi, which posts and hands the reply to its TypeResponseData
 * overload. Parsed replies are judged by SetOnlineFailureWithAPIResult, which also sets State and
 * the session id. Every path ends in the MessageBoxResult overload of OnlineApi, where Cancel
 * means TopMenu and any other result means PreSettlement. Next then passes the same Args to
 * SettlementSendLog.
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
	/// オンライン拒否通知への拡張クラス
	/// </summary>
    public class SettlementOnlineSuccessDeclineEx : EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementOnlineSuccessDecline
	{
		#region Private Field
		/// <summary>
		/// 決済コンテキストパラメータ
		/// </summary>
		private SettlementStateArgs _ownArgs;

		/// <summary>
		/// API通信結果(true:エラー)
		/// </summary>
		private bool _apiErr;
		#endregion

		#region Public property
		/// <summary>
		/// 決済コンテキストパラメータ
		/// </summary>
		public new SettlementStateArgs OwnArgs
		{
			// Hides the base member with new; Execute assigns it before any other method reads it.
			get{ return _ownArgs; }
			set{ _ownArgs = value;}
		}

		/// <summary>
		/// API通信結果(true:エラー)
		/// </summary>
		public bool ApiErr
		{
			// False before each post, true only after a failed or timed-out post.
			get{ return _apiErr; }
			set{ _apiErr = value;}
		}
		#endregion
		#region Private Method

		/// <summary>
		/// オンライン処理コールバック
		/// </summary>
		/// <param name="res">メッセージの結果</param>
		void OnlineApi(MessageBoxResult res)
		{

			// -------------------------------------------
			// 通信中インジケータの非表示
			// -------------------------------------------
			CallBack.CloseIndicator();

			// Only Cancel goes to TopMenu; OK or any other value sends the flow back to
			// PreSettlement.
			if (res == MessageBoxResult.Cancel)
			{
				this.OwnArgs.AfterType = SettlementStateArgs.SettlementAfterType.TopMenu;
			}
			else
			{
				this.OwnArgs.AfterType = SettlementStateArgs.SettlementAfterType.PreSettlement;
			}
			// 後続処理
			Next();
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
		/// オンライン成功（押下時（失敗時の再処理））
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

			// APIエラー
			ApiErr = false;

			// -------------------------------------------
			// HTTP通信を実行
			// -------------------------------------------
			HttpCommunicationEx exec = HttpCommunicationAPIUtilEx.HttpCommunicationWithOnlineSuccessDecline(
				Convert.ToBase64String(ownArgs.SecondAC),
				ownArgs.ReceiptNum,
				// 取引合計
				ownArgs.Amount.ToString(),
				//売上区分
				MPIConstant.ONLINE_SUCCESS_DECLINE,
				string.Empty);

			// -------------------------------------------
			// 受信データ
			// -------------------------------------------
			TypeResponseData sendData = exec.ExecutePost();

			// オンライン承認
			OnlineSuccessApi(sendData);
		}

		/// <summary>
		/// オンライン成功API後処理
		/// </summary>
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
				// On a transport failure the error is flagged, the message is shown with ErrMsg on
				// a new line, and Cancel is forced so no question is asked.
				ApiErr = true;
				State = FlowStateResult.RequestState.Error;
				ShowMessages.ShowMessage(string.Format("{0}{1}{2}", CoreMessage.GetMessage("IDS_ERR_ONLINE_MAIL"), Environment.NewLine, sendData.ErrMsg), CoreMessage.GetMessage("IDS_ERROR_TITLE"));
				this.OnlineApi(MessageBoxResult.Cancel);
			}
			else if (sendData.StatusCode == HttpStatusCode.RequestTimeout)
			{
				// A RequestTimeout status is handled the same way as a failed post.
				ApiErr = true;

				// 実行状態
				this.State = FlowStateResult.RequestState.Error;

				ShowMessages.ShowMessage(string.Format("{0}{1}{2}", CoreMessage.GetMessage("IDS_ERR_ONLINE_MAIL"), Environment.NewLine, sendData.ErrMsg), CoreMessage.GetMessage("IDS_ERROR_TITLE"));
				this.OnlineApi(MessageBoxResult.Cancel);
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
					// 実行状態
					this.OnlineApi(ShowMessages.ShowMessage(CoreMessage.GetMessage("IDS_ERR_ONLINE_SET_OFFLINE"), CoreMessage.GetMessage("IDS_ERROR_TITLE"), MessageBoxButton.OKCancel, MessageBoxImage.Warning));
				}
                else
                {
                    // The user's answer to the stop message is passed on as is, so only a Cancel
                    // result leads to the top menu.
                    this.OnlineApi(ShowMessages.ShowMessage(resultData.ErrorMessage, CoreMessage.GetMessage("IDS_ERROR_STOP_TITLE")));
                }
			}
		}


		/// <summary>
		/// オンライン承認 後処理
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
			// Element 1 is the text between the first and second hyphen, so "A-B" gives "B"; a
			// code with no hyphen makes the index throw.
			string[] retCode = result.Split('-');

			// コンテキストからパラメータを取得
			TransactionStateArgs ownArgs = OwnArgs.TransactionState;

			// contextを設定
			Dictionary<string, string> context = new Dictionary<string, string>();
			foreach (System.Collections.DictionaryEntry node in resultData.ResultData)
			{
				// Every ResultData entry needs a distinct key and a non-null value, or Add or
				// ToString throws.
				context.Add(node.Key.ToString(), node.Value.ToString());
			}

			// -------------------------------------------
			// サーバサイドエラーコードをもとに制御する
			// -------------------------------------------
			if (retCode[1].Equals(HttpPawConstant.DEFAULT_00))
			{
				// 実行状態
				this.State = FlowStateResult.RequestState.ReceivedResponse;
				// Success sets ReceivedResponse and stores the session id; a missing entry throws
				// KeyNotFoundException.
				AppDelegate.SessionId = context[MPIConstant.HTT_USE_SESSION_ID];
				return true;
			}
			// 実行状態
			this.State = FlowStateResult.RequestState.Error;
			// Any other code leaves State at Error and returns false, and the caller then shows
			// the server message.
			return false;

		}

		/// <summary>
		/// 後続処理（次フローへ）
		/// </summary>
		private void Next()
		{
			// -------------------------------------------
			// ログ出力
			// -------------------------------------------
			FlowStateResult result = this.Result;
			result.NextFlow = new EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementSendLog();
			result.NextArgs = this.Args;
			result.Continuation = true;
			// Raised with RaiseResult rather than RaiseResultWithLastState.
			this.RaiseResult();
		}
		#endregion
	}
}
