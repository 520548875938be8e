/*
 * Runs the screen where the customer picks a payment method and number of payments.
 * ExecuteController sets the card reader's read mode, starts a monitoring flow for IC cards and
 * passes the payment choices to the UI. SelectedPayment then records the choice, and either
 * cancels the IC monitoring flow or hands magnetic cards to the settlement screen. Flow results
 * come back through DidReceiveResult, which chains the next flow or calls the error or finished
 * handler; those handlers switch on FlowArgs.FlowType. checkCancel, sendLogAfterType and msgType
 * are shared across these calls and decide whether monitoring leads to PIN entry or log sending,
 * and whether log sending ends at the terminal menu or at logout.
 */
using System;
using System.Collections.Generic;
using System.Windows;

using EMVCore;

using EMVCore.Common;

using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Forward;

using BelmeTia.Common;

namespace BelmeTia.Controller
{
    public class ForwardViewController : AbstractViewController
    {
        /// <summary>
        /// Where to go after the log-sending flow finishes successfully; CurrentFlowDidFinished
        /// reads it.
        /// </summary>
        public enum SendLogAfterTypes : uint
        {
            TopMenu = 0,
            Logout,
        }

        /// <summary>
        /// 端末支払い方法タイプ.
        /// </summary>
        public enum PayMethodButtonTag : uint
        {
            /// <summary>
            /// まとめて支払い.
            /// </summary>
            PayMethodButtonTag_LumpSum = 0,

            /// <summary>
            /// 分割回数.
            /// </summary>
            PayMethodButtonTag_Installments = 1,

            /// <summary>
            /// リボ払い.
            /// </summary>
            PayMethodButtonTag_Revolving = 2,
        }

        /// <summary>
        /// Which confirmation message is being answered, so SetNextMessageType knows how to react
        /// to the button the user pressed.
        /// </summary>
        public enum MsgTypes : uint
        {
            None = 0,

            TopMenu = 1,
            Logout,
            Error,
            Cancel,
        }

        /// <summary>
        /// TopMenu unless a Logout confirmation sets it otherwise.
        /// </summary>
        SendLogAfterTypes sendLogAfterType = SendLogAfterTypes.TopMenu;
        /// <summary>
        /// True once the user has confirmed leaving or cancelling. A finishing monitoring flow then
        /// sends logs instead of opening PIN entry, and a failing one is ignored.
        /// </summary>
        bool checkCancel = false;

        MsgTypes msgType;
        void SetMsgTypes(MsgTypes value)
        {
            msgType = value;
        }

        MsgTypes GetMsgTypes()
        {
            return msgType;
        }

        /// <summary>
        /// 共通手続きインスタンスを取得する.
        /// </summary>
        public EAManager TorvovanManager { get; set; }

        /// <summary>
        /// 取引情報を取得する.
        /// </summary>
        public TransactionStateArgs TransactionState { get; set; }

        /// <summary>
        /// 取引処理フローを取得する.
        /// </summary>
        public FlowState CurrentFlow { get; set; }

        /// <summary>
        /// フローステートの引数を取得する.
        /// </summary>
        public ForwardStateArgs FlowArgs { get; set; }

        /// <summary>
        /// 支払い方法を取得する.
        /// </summary>
        public string[] PayMethod { get; set; }

        /// <summary>
        /// 利用回数を取得する.
        /// </summary>
        public string[] PayTimes { get; set; }

        /// <summary>
        /// 画面初期化
        /// </summary>
        protected override void InitController()
        {
        }

        /// <summary>
        /// 処理開始
        /// </summary>
        protected override void ExecuteController()
        {
            // The finally block enables the reset button even if sending the command or starting
            // the flow throws.
            try
            {
                // 端末のカード読取設定を行う
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.CardStatus,
                                                                        null,   // data
                                                                        null,   // host_key_type
                                                                        Pism.CARD_TYPE__ALL_IN_HIBIT));

                // Only IC cards get a monitoring flow here, so for other card types CurrentFlow is
                // not set by this method.
                if (TransactionState.CardType == TransactionStateArgs.CardTypes.IC_IC)
                {
                    // ICカードタッチステート
                    CurrentFlow = new ForwardMonitoringTerminalStatus();
                    // GetForwardArgs sets the shared FlowArgs to Monitoring, and the result
                    // handlers later branch on that type.
                    CurrentFlow.InitWithDelegate(DidReceiveResult, TorvovanManager, null, GetForwardArgs(ForwardStateArgs.ForwardFlowType.Monitoring));
                    CurrentFlow.Execute();
                }

                List<string> payMethodList = new List<string>();
                List<string> payTimesList = new List<string>();

                Dictionary<string, List<string>> payChoices = new Dictionary<string, List<string>>();

                // PayMethod and PayTimes must be set before this runs, because AddRange throws on
                // a null array.
                payMethodList.AddRange(PayMethod);
                payTimesList.AddRange(PayTimes);

                // The keys "PayMethod" and "PayTimes" are the same ones that SelectedPayment reads
                // back from the UI's answer.
                payChoices.Add("PayMethod", payMethodList);
                payChoices.Add("PayTimes", payTimesList);
                // The selection handler is registered before the choices are handed to the UI.
                CallBack.SetSelectedPayMethodProcessing(SelectedPayment);

                PawCallBack.OnInitialized(payChoices);
            }
            finally
            {
                CallBack.SetResetButtonEnable(true);
            }
        }
        /// <summary>
        /// リセット処理
        /// </summary>
        /// <returns>処理に移行可能ならtrue</returns>
        protected override bool ResetProcess()
        {
            // Asks for confirmation. Only OK starts the cancel path, and the return value tells
            // the caller whether the reset may proceed.
            MessageBoxResult ret = ShowMessages.ShowMessage(CoreMessage.GetMessage("M_C_0002"), CoreMessage.GetMessage("M_C_0014"), MessageBoxButton.OKCancel, MessageBoxImage.Question);
            if (ret == MessageBoxResult.OK)
            {
                SetMsgTypes(MsgTypes.Cancel);
                // With msgType Cancel and OK, SetNextMessageType sets checkCancel, targets the top
                // menu and starts log sending.
                SetNextMessageType(ret);
            }
            return (ret == MessageBoxResult.OK);
        }

        /// <summary>
        /// Receives the UI's chosen payment method and times keyed as in ExecuteController. A
        /// missing key throws from the dictionary indexer.
        /// </summary>
        private void SelectedPayment(Dictionary<string, string> dic)
        {
            string payMethod = dic["PayMethod"];
            string payTimes = dic["PayTimes"];

            TransactionState.SelectedPayMethod = payMethod;
            // The number of payments defaults to "01". Only method "03" keeps the chosen count:
            // PayMethod "03" with PayTimes "06" stores "06", while PayMethod "01" with PayTimes
            // "06" stores "01".
            TransactionState.SelectedPayTimes = "01";  // 一括払い対応;
            if (payMethod.Equals("03"))  //分割払い対応
            {
                TransactionState.SelectedPayTimes = payTimes;
            }

            if (TransactionState.CardType == TransactionStateArgs.CardTypes.IC_IC)
            {
                // Clearing checkCancel means that a monitoring flow which finishes after this
                // cancel goes on to PIN entry rather than log sending.
                checkCancel = false;

                CurrentFlow.Cancel();
            }
            else
            {
                // 磁気かつICカードフォールバック
                SettlementViewController settlementViewController = new SettlementViewController();
                // MS tells the settlement screen which view to show for the magnetic path.
                settlementViewController.ViewType = SettlementViewController.SettlementViewTypes.MS; // 遷移先で何を表示するか

                settlementViewController.TorvovanManager = TorvovanManager;
                settlementViewController.TransactionState = TransactionState;
                settlementViewController.Execute();
            }
        }

        /// <summary>
        /// Acts on the answer to the message named by msgType. TopMenu, Logout and Cancel act only
        /// on OK, Error sends logs whatever was pressed, and None does nothing.
        /// </summary>
        private void SetNextMessageType(MessageBoxResult result)
        {
            switch (GetMsgTypes())
            {
                case MsgTypes.TopMenu: // 店舗TOPボタンの確認メッセージ
                    if (result == MessageBoxResult.OK)
                    {
                        // Marks that a leave was confirmed, so the monitoring handlers do not also
                        // open PIN entry or show an error.
                        checkCancel = true;
                        sendLogAfterType = SendLogAfterTypes.TopMenu;
                        SendLogWithCallerFlowState(null);
                    }
                    break;
                case MsgTypes.Logout: // ログアウトボタンの確認メッセージ
                    if (result == MessageBoxResult.OK)
                    {
                        checkCancel = true;
                        // Only the logout confirmation routes the end of log sending to logout;
                        // every other case here goes to the top menu.
                        sendLogAfterType = SendLogAfterTypes.Logout;
                        SendLogWithCallerFlowState(null);
                    }
                    break;
                case MsgTypes.Error: // エラーの確認メッセージ
                    sendLogAfterType = SendLogAfterTypes.TopMenu;
                    SendLogWithCallerFlowState(null);
                    break;
                case MsgTypes.Cancel: // 取消ボタンの確認メッセージ
                    if (result == MessageBoxResult.OK)
                    {
                        checkCancel = true;
                        sendLogAfterType = SendLogAfterTypes.TopMenu;
                        SendLogWithCallerFlowState(null);
                    }
                    break;
            }
            // Resets msgType after every call, so a second call without a new SetMsgTypes takes no
            // action.
            SetMsgTypes(MsgTypes.None);
        }

        /// <summary>
        /// 遷移先完了コールバックハンドラ
        /// </summary>
        /// <param name="flowState">フロー</param>
        /// <param name="result">処理結果</param>
        protected override void DidReceiveResult(FlowState flowState, FlowStateResult result)
        {
            // A result from a flow that is no longer the current one, such as a monitoring flow
            // replaced by log sending, is ignored.
            if (!ReferenceEquals(flowState, CurrentFlow))
            {
                return;
            }

            // Cleared before dispatch, so SendLogWithCallerFlowState does not cancel the flow that
            // has just reported.
            CurrentFlow = null;

            if (result.IsContinuation == false)
            {
                // 処理中断
                CurrentFlowDidError(flowState);
            }
            else if (result.NextFlow == null)
            {
                // 現ステート終了後
                CurrentFlowDidFinished(flowState);
            }
            else
            {
                // 次ステートに移行する
                FlowState nextFlow = result.NextFlow;
                // The next flow gets the previous flow's class name and its own NextArgs. FlowArgs
                // is not updated, so FlowType still names the flow chain that was started.
                CurrentFlow = nextFlow.InitWithDelegate(DidReceiveResult, TorvovanManager, flowState.ClassName(), result.NextArgs);
                CurrentFlow.Execute();
            }
        }

        /// <summary>
        /// 処理中断
        /// </summary>
        /// <param name="flowState">フロー</param>
        protected override void CurrentFlowDidError(FlowState flowState)
        {
            SetMsgTypes(MsgTypes.None);

            // FlowType is the value last set by GetForwardArgs, that is, the most recently started
            // Monitoring or SendLog chain.
            switch (FlowArgs.FlowType)
            {
                case ForwardStateArgs.ForwardFlowType.Monitoring:
                    {
                        // After a confirmed leave (checkCancel true), a failing monitoring flow is
                        // ignored.
                        if (checkCancel == false)
                        {
                            // An error the flow has already handled (IsTreated) sends logs
                            // straight away. Otherwise an error message is shown, and the Error
                            // case of SetNextMessageType then sends logs with the top menu as
                            // target.
                            if (flowState.Result.IsTreated == true)
                            {
                                sendLogAfterType = SendLogAfterTypes.TopMenu;
                                SendLogWithCallerFlowState(null);
                            }
                            else
                            {
                                SetMsgTypes(MsgTypes.Error);
                                SetNextMessageType(ShowMessages.ShowMessage(CoreMessage.GetMessage("M_B_0001"), CoreMessage.GetMessage("M_B_0002")));
                            }
                        }
                    }
                    break;

                case ForwardStateArgs.ForwardFlowType.SendLog:
                    {
                        // リトライ処理はないので、処理中断時のビジネスロジックは無いため、
                        // ここでトップメニューに戻る処理を行っている
                        TorvovanManager.CloseSession();
                        // A failed log send always returns to the terminal menu, even when
                        // sendLogAfterType is Logout.
                        CallBack.BackToTerminal.Invoke();
                    }
                    break;
            }
        }

        /// <summary>
        /// 現在進行中のフロー完了
        /// </summary>
        /// <param name="flowState">フロー</param>
        protected override void CurrentFlowDidFinished(FlowState flowState)
        {
            switch (FlowArgs.FlowType)
            {
                case ForwardStateArgs.ForwardFlowType.Monitoring:
                    {
                        // checkCancel true means the user already confirmed leaving, so logs are
                        // sent using the sendLogAfterType chosen at that time.
                        if (checkCancel == true)
                        {
                            // 送信ログ
                            SendLogWithCallerFlowState(null);
                        }
                        else
                        {
                            // 暗証番号入力状態へ
                            InputPINViewController inputPINViewController = new InputPINViewController();

                            inputPINViewController.TorvovanManager = TorvovanManager;
                            inputPINViewController.TransactionState = TransactionState;
                            inputPINViewController.Execute();
                        }
                    }
                    break;

                case ForwardStateArgs.ForwardFlowType.SendLog:
                    {
                        TorvovanManager.CloseSession();
                        // SendLogWithCallerFlowState creates a new EAManager when this reference
                        // is null.
                        TorvovanManager = null;    // 参照を切る

                        switch (sendLogAfterType)
                        {
                            case SendLogAfterTypes.TopMenu:
                                CallBack.BackToTerminal();
                                break;
                            case SendLogAfterTypes.Logout:
                                CallBack.Logout.Invoke();
                                break;
                        }
                    }
                    break;
            }
        }

        /// <summary>
        /// ログ送信処理
        /// </summary>
        /// <param name="flowState">フロー</param>
        public void SendLogWithCallerFlowState(FlowState flowState)
        {
            // Covers the case where an earlier log send finished and released the manager.
            if (TorvovanManager == null)
            {
                TorvovanManager = new EAManager();
            }

            if (CurrentFlow != null)
            {
                FlowState cancelFlow = CurrentFlow;
                // Cleared before Cancel, so a result the cancelled flow later reports fails the
                // ReferenceEquals check in DidReceiveResult and is dropped.
                CurrentFlow = null;
                cancelFlow.Cancel();
            }

            CurrentFlow = new ForwardSendLog();
            // Every caller in this class passes null, so the caller name sent to the flow is an
            // empty string.
            CurrentFlow.InitWithDelegate(DidReceiveResult, TorvovanManager, flowState == null ? string.Empty : flowState.ClassName(), GetForwardArgs(ForwardStateArgs.ForwardFlowType.SendLog));
            CurrentFlow.Execute();
        }

        /// <summary>
        /// Reuses one ForwardStateArgs instance, creating it only on first use. Every call
        /// overwrites FlowType, so the type the handlers read is the one from the latest call.
        /// </summary>
        private ForwardStateArgs GetForwardArgs(ForwardStateArgs.ForwardFlowType flowType)
        {
            if (FlowArgs == null)
            {
                FlowArgs = new ForwardStateArgs();
            }

            FlowArgs.FlowType = flowType;
            // Both known types copy the same TransactionState; any other type only changes
            // FlowType.
            switch (flowType)
            {
                case ForwardStateArgs.ForwardFlowType.Monitoring:
                    {
                        FlowArgs.TransactionState = TransactionState;
                    }
                    break;
                case ForwardStateArgs.ForwardFlowType.SendLog:
                    {
                        FlowArgs.TransactionState = TransactionState;
                    }
                    break;
            }

            return FlowArgs;
        }
    }
}
