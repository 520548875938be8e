/*
 * Sends the IC-card sale request to the server, picks the next settlement state from the answer,
 * and reacts to reader events in the meantime. Execute registers both response handlers, sets
 * WaitResponse and calls SendAuthRequest; CheckAuthResult and GetAuthResult then read the answer.
 * Success leads to SettlementContinueTransaction, or to SettlementAbortTransaction if an online
 * abort is flagged. A transport failure leads to the abort state and a server-side failure to the
 * continue state, both raised as Cancel. Reader events seen while WaitResponse holds show a
 * message, and AfterMessageBox then closes the session and cancels, reading msgType to know which
 * message was shown.
 */
using System;
using System.Net;
using System.Windows;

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
using BelmeTia.TorvovanTerminal.FlowState.Settlement;

namespace BelmeTia.TorvovanTerminal.FlowState.Settlement
{
    /// <summary>
    /// 売上処理拡張（ＩＣ）
    /// </summary>
    public class SettlementAuthByICEx : SettlementAuthByIC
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
        public SettlementAuthByICEx()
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
            // Called just before each ShowMessage, so AfterMessageBox, which receives only the
            // button result, knows which kind of message was closed.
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
            // Execute overwrites this with the cast args at the start of each run.
            set { _ownArgs = value; }
        }

        #endregion

        // ======================================================================
        #region プロセス処理

        /// <summary>
        /// メッセージボックスが閉じられた後の処理
        /// </summary>
        /// <param name="boxResult"></param>
        private void AfterMessageBox(System.Windows.MessageBoxResult boxResult)
        {
            // Once the state is Error, no transition is raised, whatever message was closed.
            if (base.State == FlowStateResult.RequestState.Error)
            {
                return;
            }

            // RemovingCard and PoweringOff are handled alike; None, the field's default before any
            // event sets it, matches no case and does nothing.
            switch (GetMsgType())
            {
                case MsgTypes.RemovingCard:
                case MsgTypes.PoweringOff:
                    {
                        // The reader session is closed first; then the unchanged args are passed
                        // on, marked Treated, with a Cancel state and no NextFlow assigned here.
                        base.TorvovanManager.CloseSession();
                        FlowStateResult rt = base.Result;
                        rt.NextArgs = base.Args;
                        rt.Treated = true;
                        base.RaiseResultWithLastState(FlowStateResult.RequestState.Cancel);
                    }
                    break;
            }

        }

        /// <summary>
        /// 開始処理
        /// </summary>
        public override void Execute()
        {
            // Both handlers are registered before the request goes out; they act only while State
            // is still WaitResponse, which is set two steps below.
            base.TorvovanManager.SetSolicitedResponseDidReceive(new EAManager.DelegateSolicitedResponseDidReceive(SolicitedResponseDidReceive));
            base.TorvovanManager.SetUnSolicitedResponseDidReceive(new EAManager.DelegateUnSolicitedResponseDidReceive(UnSolicitedResponseDidReceive));

            base.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;
            // The cast assumes SettlementStateArgs; any other args type throws
            // InvalidCastException.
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
            // The indicator is closed at the top of CheckAuthResult, which runs right after the
            // post returns.
            CallBack.ShowIndicator(CoreMessage.GetMessage("CommunicatingWithFEPAPI"), false);

            //渡されたデータを受取り
            TransactionStateArgs callerArgs = this.OwnArgs.TransactionState;

            //強制切断が実施されていないと仮定する
            callerArgs.OnlineAbort = false;

            //取引GUIDを生成
            if (string.IsNullOrEmpty(callerArgs.OrderIdGUID))
            {
                // Without an order id the GUID is the new Guid text alone; with OrderIdGUID "A1"
                // it becomes "<new guid>orderId:A1".
                callerArgs.TransactionGUID = string.Format("{0}", Guid.NewGuid().ToString());
            }
            else
            {
                callerArgs.TransactionGUID = string.Format("{0}orderId:{1}", Guid.NewGuid().ToString(), callerArgs.OrderIdGUID);
            }
            //イミュータブル対策
            RecurringData recurringData = new RecurringData();
            // For a non-recurring sale the fresh RecurringData is sent with its default values,
            // with nothing copied from the transaction state.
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

            // A zero longitude or latitude is sent as an empty string and any other value in
            // round-trip "R" form (139.7f gives "139.7"). A null ShopSlipNo becomes empty, and
            // FirstAC must be non-null for Base64 encoding.
            HttpCommunicationEx http = HttpCommunicationAPIUtilEx.HttpCommunicationWithAuthByIC(callerArgs.Amount.ToString(),
                                                                                               callerArgs.SelectedPayMethod,
                                                                                               callerArgs.SelectedPayTimes,
                                                                                               callerArgs.AuthMode,
                                                                                               callerArgs.TransactionGUID,
                                                                                               callerArgs.TerminalSerial,  //基本情報
                                                                                               Convert.ToBase64String(callerArgs.FirstAC),
                                                                                               (callerArgs.Longitude == 0f) ? string.Empty : callerArgs.Longitude.ToString("R"),    //基本情報
                                                                                               (callerArgs.Latitude == 0f) ? string.Empty : callerArgs.Latitude.ToString("R"),       //基本情報
                                                                                               callerArgs.UsePayId,
                                                                                               (callerArgs.ShopSlipNo == null) ? string.Empty : callerArgs.ShopSlipNo,   //オプション情報：商品伝票番号
                                                                                               callerArgs.Opt1,   //任意項目①  //オプション情報：オプション値1
                                                                                               callerArgs.Opt2,   //任意項目②  //オプション情報：オプション値2
                                                                                               callerArgs.Opt3,   //任意項目③  //オプション情報：オプション値3
                                                                                               callerArgs.Opt4,  //任意項目④  //オプション情報：オプション値4
                                                                                               callerArgs.Opt5,  //任意項目⑤  //オプション情報：オプション値5
                                                                                               recurringData);

            // The post returns the response directly, so the result check below runs within the
            // same call as Execute.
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
            CallBack.CloseIndicator();

            // Transport failure and RequestTimeout are treated alike: the server-error text and
            // title are stored in the args rather than shown, and the flow goes to the abort
            // state.
            if (!response.Result)
            {
                OwnArgs.DelayMessageTitle = CoreMessage.GetMessage("TitleSettlementOut");
                OwnArgs.DelayMessage = CoreMessage.GetMessage("CommunicationErrorForServer_Settlement");
                //売上リカバリ
                GoAbortTransaction();
                return;
            }

            //通信の結果がErrorだった場合
            if (response.StatusCode == HttpStatusCode.RequestTimeout)
            {
                OwnArgs.DelayMessageTitle = CoreMessage.GetMessage("TitleSettlementOut"); 
                OwnArgs.DelayMessage = CoreMessage.GetMessage("CommunicationErrorForServer_Settlement");
                //売上リカバリ
                GoAbortTransaction();
                return;
            }

            //通信結果の確認
            XMLParserEx xmlParser = new XMLParserEx();
            TypeResultData result = xmlParser.GetResponseData(response.Contents);

            // GetAuthResult both decides success and fills the transaction state, so it must run
            // before the state is handed on.
            if (GetAuthResult(result))
            {
                //成功ならログ処理
                FlowStateResult rt = base.Result;
                // Even a successful sale is routed to the abort state when the transaction state
                // reports an online abort.
                if (OwnArgs.TransactionState.IsOnlineAbort)
                {
                    //強制中断だった場合は中断処理へ
                    rt.NextFlow = new EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementAbortTransaction();
                }
                else
                {
                    //強制中断でなければ結果表示へ
                    rt.NextFlow = new EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementContinueTransaction();
                }

                //次状態へ引き継ぎ
                rt.NextArgs = base.Args;
                // Continuation with a ReceivedResponse state hands the same args to whichever
                // state was chosen above.
                rt.Continuation = true;
                //自動続行
                base.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
            }
            else
            {
                // The raw result code and error message are stored in PawAppDelegate before moving
                // on.
                GoErrorTransaction(result.ResultCd, result.ErrorMessage);
            }
        }

        /// <summary>
        /// 売上結果取得
        /// </summary>
        /// <param name="result"></param>
        /// <returns></returns>
        private bool GetAuthResult(TypeResultData result)
        {
            Dictionary<string, string> DictResponseData;
            TransactionStateArgs parentArgs;
            string[] strResultCd;
            // Only the second '-' separated segment is compared: for "A-B-C" it is "B"; a code
            // without '-' makes the index below throw IndexOutOfRangeException.
            strResultCd = result.ResultCd.Split('-');
            parentArgs = this.OwnArgs.TransactionState;

            //1. 連想配列化
            DictResponseData = new Dictionary<string, string>();
            foreach (DictionaryEntry entry in result.ResultData)
            {
                // Every entry is copied as strings; a repeated key text makes Add throw
                // ArgumentException.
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
                // RcptNo and TransactionYMD, like session below, are read with the indexer, so a
                // success reply missing any of them throws KeyNotFoundException.
                parentArgs.ProcessDay = DictResponseData["TransactionYMD"];

                //PayID:PayId 항상 처리하는 것으로 변경
                if (!DictResponseData.ContainsKey("PayId"))
                {
                    //PayId가 없을 경우! 빈값 설정
                    DictResponseData["PayId"] = string.Empty;
                }

                // PayId is optional in the reply; a missing one was stored as an empty string just
                // above, so this read cannot fail.
                parentArgs.PayId = DictResponseData["PayId"];

                parentArgs.OnlineSuccess = true;

                AppDelegate.SessionId = DictResponseData["session"];
                return true;
            }

            // On failure the same Auth dictionary is kept, with PayId made present, while
            // ReceiptNum and PayId on the transaction state are cleared.
            if (!DictResponseData.ContainsKey("PayId"))
            {
                DictResponseData.Add("PayId", string.Empty);
            }
            parentArgs.Auth = DictResponseData;
            parentArgs.ReceiptNum = string.Empty;
            parentArgs.PayId = string.Empty;

            // OnlineFailure is set only here and OnlineSuccess only in the success branch, so one
            // call sets exactly one of them.
            parentArgs.OnlineFailure = true;

            return false;
        }

        /// <summary>
        /// 売上中断処理へ遷移
        /// </summary>
        private void GoAbortTransaction()
        {

            FlowStateResult rt = base.Result;
            //次状態へ引き継ぎ
            rt.NextFlow = new EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementAbortTransaction();
            rt.NextArgs = base.Args;
            // The abort state receives the same args, which now carry the stored server-error
            // message.
            rt.Continuation = true;
            //自動続行
            base.RaiseResultWithLastState(FlowStateResult.RequestState.Cancel);
        }

        /// <summary>
        /// 売上中断通知
        /// </summary>
        /// <param name="errCode"></param>
        /// <param name="errStr"></param>
        private void GoErrorTransaction(string errCode, string errStr)
        {
            PawAppDelegate.ErrorCode = errCode;
            PawAppDelegate.ErrorMessage = errStr;

            // Unlike the success path, the continue state is reached here with a Cancel state.
            FlowStateResult rt = base.Result;
            //次状態へ引き継ぎ
            rt.NextFlow = new EMVCore.TorvovanTerminal.FlowState.Settlement.SettlementContinueTransaction();
            rt.NextArgs = base.Args;
            rt.Continuation = true;
            //自動続行
            base.RaiseResultWithLastState(FlowStateResult.RequestState.Cancel);
        }

        #endregion


        // ======================================================================
        #region イベント遷移先処理

        /// <summary>
        /// MIURA通信後のイベント
        /// </summary>
        /// <param name="torvovan"></param>
        /// <param name="response"></param>
        public void SolicitedResponseDidReceive(EAManager torvovan, ResponseData response)
        {
            // Events arriving after this state has left WaitResponse are ignored.
            if (base.State != FlowStateResult.RequestState.WaitResponse)
            {
                return;
            }

            //コマンド成功の場合
            if (response.IsSuccess())
            {
                // The status word arrives as a hex string and is parsed into a number before the
                // comparison.
                uint sw = BinaryUtil.IntWithHexString(response.Sw);
                // Either branch sets RemovingCard and so ends the same way in AfterMessageBox;
                // only the message text differs. Failed commands are ignored.
                if (sw == 0x9F41u)
                {
                    //カード抜き取り画面に遷移する
                    SetMsgType(MsgTypes.RemovingCard);
                    AfterMessageBox(ShowMessages.ShowMessage(CoreMessage.GetMessage("AuthChipTransactionOut"),
                                                CoreMessage.GetMessage("TitleSettlementOut")));
                }
                else
                {
                    //カード抜き取り画面に遷移する
                    SetMsgType(MsgTypes.RemovingCard);
                    //「カードを抜いてください」メッセージボックスへ　通知
                    AfterMessageBox(ShowMessages.ShowMessage(CoreMessage.GetMessage("AuthChipTransactionErrorOut"),
                                            CoreMessage.GetMessage("TitleSettlementOut")));
                }
            }
        }
        /// <summary>
        /// MIURA通信後のイベント
        /// </summary>
        /// <param name="torvovan"></param>
        /// <param name="response"></param>
        public void UnSolicitedResponseDidReceive(EAManager torvovan, ResponseData response)
        {
            if (base.State != FlowStateResult.RequestState.WaitResponse)
            {
                return;
            }

            // Tag DF4B carries the detected event; when it is absent, a null array is passed to
            // ByteWithBytes.
            TLVObject detectedEventTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.TAG_DF4B);
            byte[] detectedEvent = (detectedEventTlv == null) ? null : detectedEventTlv.RawData;
            byte detectedEvt = BinaryUtil.ByteWithBytes(detectedEvent);

            // The two MS_ events show a device-communication error and cancel as PoweringOff. Any
            // other event shows the chip-transaction message as RemovingCard, which
            // AfterMessageBox handles the same way.
            switch (detectedEvt)
            {
                //cardWaiter待ちのms検出を通知する応答
                case (byte)CardDetectedEvt.MS_WAIT_MORE_DATA_AFTER_DISCREPANCY_CARD:
                case (byte)CardDetectedEvt.MS_CARD_DATA_READY_RETAINED:
                    {
                        SetMsgType(MsgTypes.PoweringOff);
                        AfterMessageBox(ShowMessages.ShowMessage(CoreMessage.GetMessage("CommunicationErrorForDeviceOut"),
                                                CoreMessage.GetMessage("TitleSettlementOut")));
                    }
                    break;

                default:
                    {
                        //カード抜き取り画面に遷移する
                        SetMsgType(MsgTypes.RemovingCard);
                        //「カードを抜いてください」メッセージボックスへ　通知 
                        AfterMessageBox(ShowMessages.ShowMessage(CoreMessage.GetMessage("AuthChipTransactionOut"),
                                                CoreMessage.GetMessage("TitleSettlementOut")));
                    }
                    break;
            }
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
        }
    }
}
