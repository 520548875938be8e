/*
 * Sends the sale request for an MS transaction, including encoded track data and a fallback flag,
 * to the server, then moves to the next settlement state. Execute sets WaitResponse and calls
 * SendAuthRequest, which posts and passes the response to CheckAuthResult; GetAuthResult then
 * reads the result code. A transport failure goes to SettlementFaultEx with AfterType TopMenu, and
 * success goes to SettlementSendLog with AfterType Sign. On a server-side failure, GetAuthResult
 * shows or schedules a message whose handling in AfterMessageBox sets AfterType and goes to
 * SettlementSendLog. msgType tells AfterMessageBox which case it is closing.
 */
using System;

using System.Windows;
using System.Net;
using System.Threading.Tasks;
using System.Collections;
using System.Collections.Generic;

using EMVCore.Common;
using EMVCore.TorvovanTerminal.Others;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Settlement;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

using BelmeTia.Common;
using BelmeTia.Others.Http;
using BelmeTia.Utility;
namespace BelmeTia.TorvovanTerminal.FlowState.Settlement
{
    /// <summary>
    /// 売上処理拡張（ＭＳ）
    /// </summary>
    public class SettlementAuthByMSEx : SettlementAuthByMS
    {
        /// <summary>
        /// エラーメッセージ表示後に行なう処理
        /// </summary>
        private MsgTypes msgType;

        /// <summary>
        /// 所持しているクラスのデータ
        /// </summary>
        private SettlementStateArgs _ownArgs;

        /// <summary>
        /// 未使用
        /// </summary>
        public SettlementAuthByMSEx()
            : base()
        {

        }

        // ======================================================================
        #region メソッド

        /// <summary>
        /// エラーメッセージ表示後に行なう処理
        /// </summary>
        /// <param name="type"></param>
        private void SetMsgType(MsgTypes type)
        {
            // Set right before AfterMessageBox is reached, since that method receives only the
            // button result.
            msgType = type;
        }

        /// <summary>
        /// エラーメッセージ表示後に行なう処理
        /// </summary>
        /// <returns></returns>
        private MsgTypes GetMsgType()
        {
            return msgType;
        }
        #endregion


        // ======================================================================
        #region プロパティ

        /// <summary>
        /// 所持データを返却する
        /// </summary>
        public SettlementStateArgs OwnArgs
        {
            get { return _ownArgs; }
            set { _ownArgs = value; }
        }

        #endregion

        // ======================================================================
        #region プロセス処理

        /// <summary>
        /// メッセージボックスが閉じられた後の処理
        /// </summary>
        /// <param name="boxResult"></param>
        private new void AfterMessageBox(System.Windows.MessageBoxResult boxResult)
        {
            // Once State is Error, no transition is raised for any message type.
            if (base.State == FlowStateResult.RequestState.Error)
            {
                return;
            }

            //中断後の処理候補が複数有るのでここで分岐
            switch (GetMsgType())
            {
                // PoweringOff passes the args on, marked Treated, with a Cancel state and no
                // NextFlow assigned here.
                case MsgTypes.PoweringOff:
                    {
                        FlowStateResult rt = base.Result;
                        rt.NextArgs = base.Args;
                        rt.Treated = true;
                        base.RaiseResultWithLastState(FlowStateResult.RequestState.Cancel);
                    }
                    break;

                // For the OK/Cancel warning from GetAuthResult: Cancel gives TopMenu, and any
                // other result, OK included, gives PreSettlement; both then go to the sale log
                // state.
                case MsgTypes.AuthError:
                    //「Cancel」の場合はレシート印刷フラグを立てる
                    if (boxResult == MessageBoxResult.Cancel)
                    {
                        //レシート印刷フラグを立てる
                        OwnArgs.AfterType = SettlementStateArgs.SettlementAfterType.TopMenu;
                    }
                    else
                    {
                        //レシート印刷フラグをクリア
                        OwnArgs.AfterType = SettlementStateArgs.SettlementAfterType.PreSettlement;
                    }
                    //売上ログ送信へ
                    GoSendLogState();
                    break;

                // ApiError ignores the button result, since it arrives from the delayed task with
                // default(MessageBoxResult), which is None.
                case MsgTypes.ApiError:
                    //レシート印刷フラグを立てる
                    OwnArgs.AfterType = SettlementStateArgs.SettlementAfterType.TopMenu;
                    //売上ログ送信へ
                    GoSendLogState();
                    break;

                // None and RemovingCard, like any other value, raise nothing.
                case MsgTypes.None:
                case MsgTypes.RemovingCard:
                default:
                    break;
            }
        }

        /// <summary>
        /// 開始処理
        /// </summary>
        public override void Execute()
        {
            base.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;
            // No reader event handlers are registered here, so only the server answer drives the
            // transition; any other args type makes this cast throw InvalidCastException.
            this.OwnArgs = (SettlementStateArgs)base.Args;
            //実行状態を更新
            this.State = FlowStateResult.RequestState.WaitResponse;

            //売上要求送信
            SendAuthRequest();
        }

        /// <summary>
        /// 売上要求送信
        /// </summary>
        private void SendAuthRequest()
        {
            //渡されたデータを受取り
            TransactionStateArgs callerArgs = this.OwnArgs.TransactionState;

            //強制切断が実施されていないと仮定する
            callerArgs.OnlineAbort = false;

            //取引GUIDを生成
            if (string.IsNullOrEmpty(callerArgs.OrderIdGUID))
            {
                // With OrderIdGUID "A1" this gives "<new guid>orderId:A1"; without one, only the
                // Guid text.
                callerArgs.TransactionGUID = string.Format("{0}", Guid.NewGuid().ToString());
            }
            else
            {
                callerArgs.TransactionGUID = string.Format("{0}orderId:{1}", Guid.NewGuid().ToString(), callerArgs.OrderIdGUID);
            }

            //イミュータブル対策
            RecurringData recurringData = new RecurringData();
            // Non-recurring sales send the new RecurringData with its default values only.
            if (callerArgs.IsRecurring)
            {
                recurringData.IsRecurring = callerArgs.IsRecurring;
                recurringData.BillingCount = callerArgs.BillingCount;
                recurringData.BillingCountUnit = callerArgs.BillingCountUnit;
                recurringData.BillingInterval = callerArgs.BillingInterval;
                recurringData.BillingUnit = callerArgs.BillingUnit;
                recurringData.FirstBillingDate = callerArgs.FirstBillingDate;
                recurringData.InitialCost = callerArgs.InitialCost;
                recurringData.MemberName = callerArgs.MemberName;
                recurringData.MemberNameKana = callerArgs.MemberNameKana;
                recurringData.MemberTel = callerArgs.MemberTel;
                recurringData.MemberMail = callerArgs.MemberMail;
                recurringData.RecurringAmount = callerArgs.RecurringAmount;
                recurringData.RecurringID = callerArgs.RecurringID;
                recurringData.RecurringStopDate = callerArgs.RecurringStopDate;
                recurringData.Remarks = callerArgs.Remarks;
                recurringData.UseReceipt = callerArgs.UseReceipt;
            }

            // eTrack2 must be non-null for Base64 encoding. Zero coordinates go as empty strings
            // and others in round-trip "R" form; IsFallback is sent as "1" or "0", and ShopSlipNo
            // is passed through even when null.
            HttpCommunicationEx http = HttpCommunicationAPIUtilEx.HttpCommunicationWithAuthByMS(Convert.ToBase64String(callerArgs.eTrack2),
                                                                                               callerArgs.Amount.ToString(),
                                                                                               callerArgs.SelectedPayMethod,
                                                                                               callerArgs.SelectedPayTimes,
                                                                                               callerArgs.AuthMode,
                                                                                               callerArgs.TransactionGUID,
                                                                                               callerArgs.TerminalSerial,  //基本情報
                                                                                               (callerArgs.Longitude == 0f) ? string.Empty : callerArgs.Longitude.ToString("R"),    //基本情報
                                                                                              (callerArgs.Latitude == 0f) ? string.Empty : callerArgs.Latitude.ToString("R"),       //基本情報
                                                                                               callerArgs.IsFallback ? "1" : "0",
                                                                                               callerArgs.UsePayId,
                                                                                               callerArgs.ShopSlipNo,   //オプション情報：商品伝票番号
                                                                                               callerArgs.Opt1,   //任意項目①  //オプション情報：オプション値1
                                                                                               callerArgs.Opt2,   //任意項目②  //オプション情報：オプション値2
                                                                                               callerArgs.Opt3,   //任意項目③  //オプション情報：オプション値3
                                                                                               callerArgs.Opt4,  //任意項目④  //オプション情報：オプション値4
                                                                                               callerArgs.Opt5,  //任意項目⑤  //オプション情報：オプション値5
                                                                                               recurringData);
            // No indicator is shown around this post, and the result check runs in the same call
            // once it returns.
            TypeResponseData response = http.ExecutePost();
            //レスポンスから売上ログを作成
            CheckAuthResult(response);
        }

        /// <summary>
        /// 売上結果確認
        /// </summary>
        /// <param name="response"></param>
        private void CheckAuthResult(TypeResponseData response)
        {
            // Transport failure and RequestTimeout both store the server-error text and title in
            // the args and go to the fault state instead of showing anything here.
            if (!response.Result)
            {
                OwnArgs.DelayMessage = CoreMessage.GetMessage("CommunicationErrorForServerFromInputPin");
                OwnArgs.DelayMessageTitle = CoreMessage.GetMessage("TitleSettlementOut");
                //金額再入力へ
                GoInputAmountState();
                return;
            }

            //通信の結果がErrorだった場合
            if (response.StatusCode == HttpStatusCode.RequestTimeout)
            {
                OwnArgs.DelayMessage = CoreMessage.GetMessage("CommunicationErrorForServerFromInputPin");
                OwnArgs.DelayMessageTitle = CoreMessage.GetMessage("TitleSettlementOut");
                //金額再入力へ
                GoInputAmountState();
                return;
            }

            //通信結果の確認
            XMLParserEx xmlParser = new XMLParserEx();
            TypeResultData result = xmlParser.GetResponseData(response.Contents);

            // Only success raises a result here; on failure GetAuthResult has already shown the
            // message, or scheduled the delayed handling that raises the next state.
            if (GetAuthResult(result))
            {
                //売上成功メッセージ → 売上ログ送信へ
                OwnArgs.AfterType = SettlementStateArgs.SettlementAfterType.Sign;

                FlowStateResult rt = base.Result;
                rt.NextFlow = new EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementSendLog();
                rt.NextArgs = base.Args;
                rt.Continuation = true;
                //自動続行
                base.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
            }
        }

        /// <summary>
        /// 売上結果取得
        /// </summary>
        /// <param name="result"></param>
        /// <returns></returns>
        private bool GetAuthResult(TypeResultData result)
        {
            //▼▼▼_A系JCN処理_I
            Dictionary<string, string> DictResponseData;
            TransactionStateArgs parentArgs = this.OwnArgs.TransactionState;
            string[] strResultCd;
            // Only the second '-' separated segment is compared: for "A-B-C" it is "B"; without a
            // '-', the index below throws IndexOutOfRangeException.
            strResultCd = result.ResultCd.Split('-');


            //1. 連想配列化
            DictResponseData = new Dictionary<string, string>();
            foreach (DictionaryEntry entry in result.ResultData)
            {
                // Values are copied as strings; a repeated key makes Add throw ArgumentException.
                DictResponseData.Add(entry.Key.ToString(), entry.Value.ToString());
            }
            if (strResultCd[1].Equals(HttpPawConstant.DEFAULT_00))
            {
                // 承認情報
                parentArgs.Auth = DictResponseData;

                // ReceiptNum:RcptNo
                // ProcessDay:TransactionYMD
                // PayID:PayId　店舗일경우에만 응답전문에 존재
                parentArgs.ReceiptNum = DictResponseData["RcptNo"];
                // RcptNo, TransactionYMD and session are read with the indexer, so a success reply
                // missing any of them throws KeyNotFoundException; only PayId falls back to empty.
                parentArgs.ProcessDay = DictResponseData["TransactionYMD"];

                //PayID:PayId 항상 처리하는 것으로 변경
                if (!DictResponseData.ContainsKey("PayId"))
                {
                    //PayId가 없을 경우! 빈값 설정
                    DictResponseData["PayId"] = string.Empty;
                }

                parentArgs.PayId = DictResponseData["PayId"];

                parentArgs.OnlineSuccess = true;
                AppDelegate.SessionId = DictResponseData["session"];
                return true;
            }

            // On failure only OnlineFailure is set; Auth, ReceiptNum and PayId keep whatever the
            // transaction state already held.
            parentArgs.OnlineFailure = true;

            //売上送信に失敗した場合
            if (strResultCd[1].Equals(HttpPawConstant.DEFAULT_02))
            {
                //表示メッセージ
                //『<取引状態（未送信、送信失敗）>サーバでエラー検出しました』&改行
                //『発生しているエラーはAPI通信が原因の可能性があります。』
                SetMsgType(MsgTypes.AuthError);
                // The server's error text and a fixed explanation are joined by a line break in an
                // OK/Cancel warning box, and AfterMessageBox uses the chosen button.
                AfterMessageBox(ShowMessages.ShowMessage(result.ErrorMessage + System.Environment.NewLine
                                                        + CoreMessage.GetMessage("ErrorMessageForMSAuthOut"),
                                                        CoreMessage.GetMessage("TitleSettlementMSError"),
                                                        MessageBoxButton.OKCancel,
                                                        MessageBoxImage.Warning));
            }
            else
            {
                SetMsgType(MsgTypes.ApiError);
                // Other failure codes show nothing here: a task waits 200 ms and then calls
                // AfterMessageBox, so the next state is raised from that task rather than from
                // CheckAuthResult.
                Task.Factory.StartNew(() =>
                {
                    System.Threading.Thread.Sleep(200);
                    this.AfterMessageBox(default(MessageBoxResult));
                });
            }

            return false;
        }

        /// <summary>
        /// 金額再入力処理
        /// </summary>
        private void GoInputAmountState()
        {
            // TopMenu is stored in the args that SettlementFaultEx receives.
            OwnArgs.AfterType = SettlementStateArgs.SettlementAfterType.TopMenu;

            FlowStateResult rt = base.Result;
            rt.NextFlow = new SettlementFaultEx();
            rt.NextArgs = base.Args;
            // The fault state is reached with a Cancel state and the same args, which also carry
            // the message text stored by CheckAuthResult.
            rt.Continuation = true;
            //自動続行
            base.RaiseResultWithLastState(FlowStateResult.RequestState.Cancel);
        }

        /// <summary>
        /// 売上ログ送信へ
        /// </summary>
        private void GoSendLogState()
        {
            FlowStateResult rt = base.Result;
            rt.NextFlow = new EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementSendLog();
            rt.NextArgs = base.Args;
            // Raised with a Cancel state, unlike the success path, which reaches the same log
            // state with ReceivedResponse.
            rt.Continuation = true;
            //自動続行
            base.RaiseResultWithLastState(FlowStateResult.RequestState.Cancel);
        }

        #endregion

        /// <summary>
        /// メッセージ表示後の処理種別
        /// </summary>
        public enum MsgTypes : uint
        {
            /// <summary>
            /// The field starts at None, for which AfterMessageBox does nothing.
            /// </summary>
            None = 0u,
            RemovingCard = 1u,
            PoweringOff = 2u,
            AuthError = 3u,
            ApiError = 4u,
        }
    }
}
