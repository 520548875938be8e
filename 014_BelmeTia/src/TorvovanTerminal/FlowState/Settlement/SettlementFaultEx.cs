/*
 * Runs the settlement step that follows an interrupted online exchange. It posts a fault report
 * built from the transaction state, then asks the user what to do and routes the flow. Execute
 * stores the cast context in OwnArgs and calls OnlineSuccessApi. That method posts and hands
 * either a dialog choice or the parsed reply to one of the two OnlineApi overloads, picked by
 * argument type. Both overloads end in Next, which reads Retry to set AfterType and then passes
 * the same Args to SettlementSendLog. Retry is reset before each post and is set only by the
 * MessageBoxResult overload.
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
	/// オンライン中断確認への拡張クラス
	/// </summary>
	public class SettlementFaultEx : EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementFault
	{
		#region Private Field
		/// <summary>
		/// 決済コンテキストパラメータ
		/// </summary>
		private SettlementStateArgs _ownArgs;

		/// <summary>
		/// リトライを行う(する場合はメッセージ表示を抑制する)
		/// </summary>
		private bool _retry;
		#endregion

		#region Public property
		/// <summary>
		/// 決済コンテキストパラメータ
		/// </summary>
		public new SettlementStateArgs OwnArgs
		{
			// Hides the base member with new, so only code that holds a SettlementFaultEx
			// reference reaches this field; Execute fills it from Args before any other method
			// reads it.
			get{ return _ownArgs; }
			set{ _ownArgs = value;}
		}

		/// <summary>
		/// リトライを行う(する場合はメッセージ表示を抑制する)
		/// </summary>
		public bool Retry
		{
			// Read by Next: true sends the flow back to PreSettlement, false sends it to TopMenu.
			get{ return _retry; }
			set{ _retry = value;}
		}
		#endregion

		#region Private Method

		/// <summary>
		/// オンライン処理コールバック
		/// </summary>
		/// <param name="res">メッセージの結果</param>
		void OnlineApi(MessageBoxResult res)
		{
			// リトライを行う場合
			if (this.OwnArgs.TransactionState.IsOnlineAbort && res == MessageBoxResult.OK)
			{
				// Retry becomes true only when the transaction is marked as an online abort and
				// the user answered OK. Any other answer leaves the false value set in
				// OnlineSuccessApi, including whatever a single-button error dialog returns.
				this.Retry = true;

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
			// リトライ初期化
			// -------------------------------------------
			Retry = false;

			// -------------------------------------------
			// コンテキストからパラメータを取得して、通信開始
			// -------------------------------------------
			TransactionStateArgs ownArgs = OwnArgs.TransactionState;

			// -------------------------------------------
			// 送信データセット
			// -------------------------------------------
			string media = (ownArgs.CardType == TransactionStateArgs.CardTypes.IC_IC) ? MPIConstant.CARDTYPE_IC : MPIConstant.CARDTYPE_MS;

			// -------------------------------------------
			// HTTP通信を実行
			// -------------------------------------------
			HttpCommunicationEx exec = HttpCommunicationAPIUtilEx.HttpCommunicationWithFault(
				media, ownArgs.AuthMode, ownArgs.Amount.ToString(),
				ownArgs.SecondAC == null ? string.Empty : Convert.ToBase64String(ownArgs.SecondAC),
				ownArgs.TransactionGUID);

			// -------------------------------------------
			// 受信データ
			// -------------------------------------------
			TypeResponseData sendData = exec.ExecutePost();

			// -------------------------------------------
			// 通信中インジケータの非表示
			// -------------------------------------------
			CallBack.CloseIndicator();

			// -------------------------------------------
			// 処理失敗時
			// -------------------------------------------
			if (!sendData.Result)
			{
				// -------------------------------------------
				// 異常終了
				// -------------------------------------------
				OnlineApi(ShowMessages.ShowMessage(CoreMessage.GetMessage("IDS_COMFIRM_TRAN_RESULT"), CoreMessage.GetMessage("IDS_ERROR_TITLE")));
			}
			else if (sendData.StatusCode == HttpStatusCode.RequestTimeout)
			{
				// -------------------------------------------
				// 異常終了
				// -------------------------------------------
				OnlineApi(ShowMessages.ShowMessage(CoreMessage.GetMessage("IDS_COMFIRM_TRAN_RESULT"), CoreMessage.GetMessage("IDS_ERROR_TITLE")));
			}
			else
			{
				// Reached only when the post succeeded and the status is not RequestTimeout; the
				// parsed result goes to the TypeResultData overload of OnlineApi.
				XMLParserEx parser = new XMLParserEx();

				// -------------------------------------------
				// レスポンスデータを通常データと拡張データ（XML）に分割
				// -------------------------------------------
				TypeResultData resultData = parser.GetResponseData(sendData.Contents);

				// -------------------------------------------
				// 本体エラーコードをもとに制御する
				// -------------------------------------------
				this.OnlineApi(resultData);
			}
		}

		/// <summary>
		/// 承認要求 後処理
		/// </summary>
		/// <param name="resultData">api結果データ</param>
		/// <returns>仮伝票が成功したか</returns>
		bool OnlineApi(TypeResultData resultData)
		{
			// -------------------------------------------
			// API結果データをもとに画面（ステータスバー）変更
			// サーバサイド制御変更に伴い、エラー発生時は処理を中断する
			// -------------------------------------------
			string result = resultData.ResultCd;
			// ResultCd must contain a hyphen: element 1 is the text between the first and second
			// hyphen, so "A-B-C" yields "B", and a code with no hyphen makes the index throw.
			string[] retCode = result.Split('-');

			// コンテキストからパラメータを取得
			TransactionStateArgs ownArgs = OwnArgs.TransactionState;

			// contextを設定
			Dictionary<string, string> context = new Dictionary<string, string>();
			// Dictionary.Add throws on a repeated key and ToString throws on a null value, so
			// every ResultData entry needs a distinct key and a non-null value.
			foreach (System.Collections.DictionaryEntry node in resultData.ResultData)
			{
				context.Add(node.Key.ToString(), node.Value.ToString());
			}

			// リトライを行う場合
			if (this.OwnArgs.TransactionState.IsOnlineAbort)
			{
				// On the abort path a success code only refreshes the session id; the retry
				// question is shown whatever the code is.
				if (retCode[1].Equals(HttpPawConstant.DEFAULT_00))
				{
					// Throws KeyNotFoundException if the reply has no session id entry.
					AppDelegate.SessionId = context[MPIConstant.HTT_USE_SESSION_ID];
				}

				// The OK/Cancel answer goes to the MessageBoxResult overload, where OK sets Retry
				// because IsOnlineAbort is true on this path.
				this.OnlineApi(ShowMessages.ShowMessage(
					CoreMessage.GetMessage("IDS_ERR_ONLINE_RTY"),
					CoreMessage.GetMessage("IDS_ERROR_TITLE"),
					MessageBoxButton.OKCancel,
					MessageBoxImage.Question));
				return true;
			}
			else
			{
				// Without the abort flag the step ends at the top menu either way. Success shows
				// the delay message; failure shows the server error with the delay message on the
				// next line.
				if (retCode[1].Equals(HttpPawConstant.DEFAULT_00))
				{
					AppDelegate.SessionId = context[MPIConstant.HTT_USE_SESSION_ID];

					// -------------------------------------------
					// 正常終了
					// -------------------------------------------
					ShowMessages.ShowMessage(
						string.IsNullOrEmpty(OwnArgs.DelayMessage) ? string.Empty : OwnArgs.DelayMessage,
						string.IsNullOrEmpty(OwnArgs.DelayMessageTitle) ? string.Empty : OwnArgs.DelayMessageTitle,
						MessageBoxButton.OK,
						MessageBoxImage.Warning);

					// Passing OK cannot set Retry here, since IsOnlineAbort is false on this
					// branch, so Next picks TopMenu.
					this.OnlineApi(MessageBoxResult.OK);
					return true;
				}

				// -------------------------------------------
				// 異常終了
				// -------------------------------------------
				ShowMessages.ShowMessage(
					string.Format("{0}{1}{2}", resultData.ErrorMessage, Environment.NewLine, (string.IsNullOrEmpty(OwnArgs.DelayMessage) ? string.Empty : OwnArgs.DelayMessage)),
					CoreMessage.GetMessage("IDS_ERROR_TITLE"));

				this.OnlineApi(MessageBoxResult.Cancel);
			}
			// Reached only on the non-abort failure path.
			return false;
		}

		/// <summary>
		/// 後続処理（次フローへ）
		/// </summary>
		private void Next()
		{
			// リトライを行う場合
			if (Retry)
			{
				// PreSettlement runs settlement again; TopMenu ends the transaction flow.
				OwnArgs.AfterType = SettlementStateArgs.SettlementAfterType.PreSettlement;
			}
			else
			{
				OwnArgs.AfterType = SettlementStateArgs.SettlementAfterType.TopMenu;
			}

			// -------------------------------------------
			// ログ出力
			// -------------------------------------------
			FlowStateResult result = this.Result;
			// Every outcome of this class, retry or not, goes to SettlementSendLog with the same
			// Args; only AfterType carries the choice forward.
			result.NextFlow = new EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementSendLog();
			result.NextArgs = this.Args;
			result.Continuation = true;
			// Raised with ReceivedResponse whether the exchange failed or not.
			RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}
		#endregion
	}
}
