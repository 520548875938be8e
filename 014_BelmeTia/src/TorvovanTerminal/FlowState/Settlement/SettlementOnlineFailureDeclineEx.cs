/*
 * Sends the notice for a transaction that failed online and was declined. From the reply and the
 * user's answers it then decides whether the flow goes back to pre-settlement or to the top menu.
 * Execute casts Args into OwnArgs and calls OnlineSuccessApi, which posts the notice and passes
 * the raw reply to its TypeResponseData overload. Parsed replies go on to
 * SetOnlineFailureDeclineWithAPIResult. Every path ends in the MessageBoxResult overload of
 * OnlineApi, which maps Cancel to TopMenu and any other result to PreSettlement; Next then hands
 * the same Args to SettlementSendLog.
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
	/// オンライン承認完了エラー通知への拡張クラス
	/// </summary>
    public class SettlementOnlineFailureDeclineEx : EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementOnlineFailureDecline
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
			// Set to false before each post, and to true only when the post fails or times out.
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

			// Only Cancel leads to the top menu; OK or any other value, such as None, sends the
			// flow back to PreSettlement.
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
			HttpCommunicationEx exec = HttpCommunicationAPIUtilEx.HttpCommunicationWithOnlineFailureDecline(
				Convert.ToBase64String(ownArgs.SecondAC),
				// トランザクションGUID
				ownArgs.TransactionGUID,
				// 取引合計
				ownArgs.Amount.ToString(),
				//売上区分
				MPIConstant.ONLINE_FAILURE_DECLINE,
				string.Empty);

			// -------------------------------------------
			// 受信データ
			// -------------------------------------------
			TypeResponseData sendData = exec.ExecutePost();

			// The reply is handled on the same call path. The communicating indicator stays
			// visible until this overload closes it. Convert.ToBase64String above throws on a null
			// SecondAC, so SecondAC must be set.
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
				// On a transport failure, ApiErr and the Error state are set and the message
				// appends sendData.ErrMsg on a new line. Cancel is passed so the flow goes to the
				// top menu without asking.
				ApiErr = true;
				State = FlowStateResult.RequestState.Error;

				ShowMessages.ShowMessage(
					string.Format("{0}{1}{2}", CoreMessage.GetMessage("IDS_ERR_ONLINE_INFO_NOTIFICATION"), Environment.NewLine, sendData.ErrMsg),
					CoreMessage.GetMessage("IDS_ERROR_TITLE"));
				this.OnlineApi(MessageBoxResult.Cancel);
			}
			else if (sendData.StatusCode == HttpStatusCode.RequestTimeout)
			{
				// A RequestTimeout status is handled exactly like a failed post.
				ApiErr = true;
				// 実行状態
				State = FlowStateResult.RequestState.Error;
				ShowMessages.ShowMessage(
					string.Format("{0}{1}{2}", CoreMessage.GetMessage("IDS_ERR_ONLINE_INFO_NOTIFICATION"), Environment.NewLine, sendData.ErrMsg),
					CoreMessage.GetMessage("IDS_ERROR_TITLE"));
				this.OnlineApi(MessageBoxResult.Cancel);
			}
			else
			{
				// Reached only for a completed post with a status other than RequestTimeout.
				XMLParserEx parser = new XMLParserEx();

				// -------------------------------------------
				// レスポンスデータを通常データと拡張データ（XML）に分割
				// -------------------------------------------
				TypeResultData resultData = parser.GetResponseData(sendData.Contents);

				// -------------------------------------------
				// 本体エラーコードをもとに制御する
				// -------------------------------------------
				this.SetOnlineFailureDeclineWithAPIResult(resultData);
			}
		}

		/// <summary>
		/// オンライン通知 後処理
		/// </summary>
		/// <param name="resultData">api結果データ</param>
		/// <returns>仮伝票が成功したか</returns>
		public bool SetOnlineFailureDeclineWithAPIResult(TypeResultData resultData)
		{
			// -------------------------------------------
			// API結果データをもとに画面（ステータスバー）変更
			// サーバサイド制御変更に伴い、エラー発生時は処理を中断する
			// -------------------------------------------
			string result = resultData.ResultCd;
			// Element 1 is the text between the first and second hyphen, so "A-B" gives "B"; a
			// code with no hyphen makes this index throw.
			string[] retCode = result.Split('-');

			// -------------------------------------------
			// コンテキストからパラメータを取得
			// -------------------------------------------
			TransactionStateArgs ownArgs = OwnArgs.TransactionState;

			// -------------------------------------------
			// contextを設定
			// -------------------------------------------
			Dictionary<string, string> context = new Dictionary<string, string>();
			foreach (System.Collections.DictionaryEntry node in resultData.ResultData)
			{
				// Every ResultData entry needs a distinct key and a non-null value, or Add or
				// ToString throws.
				context.Add(node.Key.ToString(), node.Value.ToString());
			}
			// 実行状態
			State = FlowStateResult.RequestState.ReceivedResponse;
			// -------------------------------------------
			// 本体エラーコードをもとに制御する
			// -------------------------------------------
			if (!retCode[1].Equals(HttpPawConstant.DEFAULT_00))
			{
				// 実行状態
				State = FlowStateResult.RequestState.Error;
                // A non-success reply code ends the step: Error state, a message under the stop
                // title, Cancel to the top menu, and a false return.
                EMVCore.Common.ShowMessages.ShowMessage(resultData.ErrorMessage, CoreMessage.GetMessage("IDS_ERROR_STOP_TITLE"));
                this.OnlineApi(MessageBoxResult.Cancel);
                return false;

			}


			// サーバサイドコード
			if (!string.IsNullOrEmpty(BelmeTia.Common.PawAppDelegate.ErrorCode))
			{

				// システム障害、（失敗した場合は、接続不可の扱い）
				string[] errorCode = BelmeTia.Common.PawAppDelegate.ErrorCode.Split('-');

				// This check reads PawAppDelegate.ErrorCode rather than resultData. If element 1
				// equals DEFAULT_02 the user may choose; any other non-empty code is treated as a
				// stop.
				if (errorCode[1].Equals(HttpPawConstant.DEFAULT_02))
				{
					// State stays ReceivedResponse here and the method returns true. The user's OK
					// or Cancel picks PreSettlement or TopMenu.
					this.OnlineApi(ShowMessages.ShowMessage(BelmeTia.Common.PawAppDelegate.ErrorMessage, CoreMessage.GetMessage("IDS_ERROR_TITLE"), MessageBoxButton.OKCancel, MessageBoxImage.Warning));
				}
				else
				{
					// 実行状態
					State = FlowStateResult.RequestState.Error;

					ShowMessages.ShowMessage(BelmeTia.Common.PawAppDelegate.ErrorMessage, CoreMessage.GetMessage("IDS_ERROR_TITLE"));
					this.OnlineApi(MessageBoxResult.Cancel);
					return false;
				}
			}
			else
			{
				// With no shared error code, the session id from the reply is stored, which throws
				// if the entry is missing, and then the user is asked whether to retry.
				AppDelegate.SessionId = context[MPIConstant.HTT_USE_SESSION_ID];

				this.OnlineApi(ShowMessages.ShowMessage(CoreMessage.GetMessage("IDS_ERR_ONLINE_TRY"), CoreMessage.GetMessage("IDS_ERROR_TITLE"), MessageBoxButton.OKCancel, MessageBoxImage.Warning));
			}
			// True means the reply code was a success and no stop code was set, whatever the user
			// then chose.
			return true;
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
			// Raised with RaiseResult, not with an explicit last state as in SettlementFaultEx.
			this.RaiseResult();
		}
		#endregion
	}
}
