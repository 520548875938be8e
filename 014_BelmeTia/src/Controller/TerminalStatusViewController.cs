/*
 * Runs the card-reader status flows (device info, update, technical conformity and log send) as
 * chains of flow steps and reacts when each chain ends. Each entry point creates a fresh
 * EAManager, resets the shared cancel status and starts a first step whose callback is
 * DidReceiveResult. DidReceiveResult starts each next step on the same manager until a step stops
 * the chain, then hands over to CurrentFlowDidError or CurrentFlowDidFinished. Those handlers
 * close the session and pick a follow-up by the FlowType in one shared TerminalStatusStateArgs,
 * which can start another chain, such as a log send after an update or a device re-read after a
 * completed update.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.Extra.MST;
using EMVCore.TorvovanTerminal.FlowState.TerminalStatus;
using EMVCore.TorvovanTerminal.FlowState.TerminalStatus.GetInfo;
using EMVCore.TorvovanTerminal.FlowState.TerminalStatus.Update;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System;
using System.Threading;
using System.Windows;
using System.IO;

namespace BelmeTia.Controller
{
    /// <summary>
    /// Keeps one shared args object across chains, so values such as IsCompletedUpdate, UpdateState
    /// and TerminalSerial set in one chain are still there when the next chain starts.
    /// </summary>
    public class TerminalStatusViewController : AbstractViewController
    {
        /// <summary>
        /// Records what should happen after the user closes a message box;
        /// DisplayInfoOKCancel_OnOKButtonClick reads it and then resets it to None.
        /// </summary>
        private enum AlertActionType
        {
            None = 0,
            ConfirmCardReaderInfo = 1
        }

        private AlertActionType alertAction;
        /// <summary>
        /// A new manager is made whenever a chain starts, and the end handlers close and null it,
        /// so code that runs after those handlers must create a new one first.
        /// </summary>
        private EMVCore.TorvovanTerminal.TorvovanManager.EAManager torvovanManager;
        /// <summary>
        /// The step that is running now; DidReceiveResult clears it as each step reports, and
        /// FlowTerminalStatusSend cancels it if it is still set.
        /// </summary>
        private EMVCore.TorvovanTerminal.FlowState.FlowState flow;
        /// <summary>
        /// Created once by createTMLStatusArgs and then reused, so every chain gets the same
        /// instance with only FlowType and a few fields changed.
        /// </summary>
        private EMVCore.TorvovanTerminal.FlowState.TerminalStatus.TerminalStatusStateArgs tmlStatusArgs;

        private
        void setAlertAction(AlertActionType aAlertAction)
        {
            this.alertAction = aAlertAction;
        }

        private
        AlertActionType getAlertAction()
        {
            return this.alertAction;
        }

        private
        void setFlow(EMVCore.TorvovanTerminal.FlowState.FlowState aFlow)
        {
            this.flow = aFlow;
        }

        private
        FlowState getFlow()
        {
            return this.flow;
        }

        public
        EMVCore.TorvovanTerminal.TorvovanManager.EAManager TorvovanManager
        {
            set
            {
                this.torvovanManager = value;
            }
            get
            {
                return this.torvovanManager;
            }
        }

        private
        void setTMLStatusArgs(TerminalStatusStateArgs aTMLStatusArgs)
        {
            this.tmlStatusArgs = aTMLStatusArgs;
        }

        private
        TerminalStatusStateArgs getTMLStatusArgs()
        {
            return this.tmlStatusArgs;
        }

        /// <summary>
        /// Entry point: removes leftover downloads, resets the status info and starts the connect
        /// step for a device-info read.
        /// </summary>
        protected
        override void ExecuteController()
        {
            //一時ダウンロードファイルがあれば削除
            var directory = new DirectoryInfo(Directory.GetCurrentDirectory() + @"\" + MPIConstant.DOWNLOAD_FILE_TEMP_PATH);
            // The Exists check matters because DirectoryInfo.Delete throws when the folder is
            // missing; Delete(true) also removes its files and subfolders.
            if (directory.Exists)
                directory.Delete(true);

            TerminalStatusInfo.InitializeStatus();
            TerminalStatusInfo.TerminalStatusFlow = TerminalStatusInfo.TerminalStatusFlows.GetStatus;

            //MIURAインスタンスを作成する
            this.TorvovanManager = new EAManager();

            //1）接続処理	※共通処理
            var terminalStatusConnect = new TerminalStatusConnect();
            var args = createTMLStatusArgs(TerminalStatusStateArgs.TerminalStatusFlowType.GetDeviceInfo);

            // Null is passed as the previous step name because this is the first step of the
            // chain.
            setFlow(terminalStatusConnect.InitWithDelegate(DidReceiveResult, this.TorvovanManager, null, args));

            // CancelStatus is static and shared by every flow, so it is reset here so that a
            // cancel left over from an earlier run does not stop the new chain.
            EMVCore.TorvovanTerminal.FlowState.FlowState.CancelStatus = EMVCore.TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.NONE;

            getFlow().Execute();
        }

        #region "更新：共通処理"

        /// <summary>
        /// Starts the download-and-update step directly, without a connect step first, and with
        /// FlowType UpdateDevice so the end handlers take the update branches; unlike
        /// ExecuteController it does not reset the status info.
        /// </summary>
        public
        void UpdateTerminal()
        {
            TerminalStatusInfo.TerminalStatusFlow = TerminalStatusInfo.TerminalStatusFlows.UpdateTerminal;
            TerminalStatusInfo.IsCompleted = false;

            this.TorvovanManager = new EAManager();

            var terminalStatusDownloadUpdate = new TerminalStatusDownloadUpdate();
            var args = createTMLStatusArgs(TerminalStatusStateArgs.TerminalStatusFlowType.UpdateDevice);
            setFlow(terminalStatusDownloadUpdate.InitWithDelegate(DidReceiveResult, this.TorvovanManager, null, args));
            EMVCore.TorvovanTerminal.FlowState.FlowState.CancelStatus = EMVCore.TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.NONE;

            getFlow().Execute();
        }

        #endregion

        #region "技術適合試験"

        /// <summary>
        /// Same start as ExecuteController, but the FlowType is TechnicalConformity and the temp
        /// files and status info are left as they are.
        /// </summary>
        public
        void ShowTechnicalConformity()
        {
            TerminalStatusInfo.TerminalStatusFlow = TerminalStatusInfo.TerminalStatusFlows.TechnicalConformity;
            TerminalStatusInfo.IsCompleted = false;
            //MIURAインスタンスを作成する
            this.TorvovanManager = new EAManager();

            //1）接続処理	※共通処理
            var terminalStatusConnect = new TerminalStatusConnect();
            var args = createTMLStatusArgs(TerminalStatusStateArgs.TerminalStatusFlowType.TechnicalConformity);
            setFlow(terminalStatusConnect.InitWithDelegate(DidReceiveResult, this.TorvovanManager, null, args));
            EMVCore.TorvovanTerminal.FlowState.FlowState.CancelStatus = EMVCore.TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.NONE;

            getFlow().Execute();
        }

        #endregion

        /// <summary>
        /// The dialog result is not read; only the pending alert action decides what happens, and
        /// the reset to None keeps a later dialog from repeating it.
        /// </summary>
        void DisplayInfoOKCancel_OnOKButtonClick(MessageBoxResult result)
        {

            var alertAction = getAlertAction();
            if (alertAction == AlertActionType.ConfirmCardReaderInfo)
            {
                //ターミナル設定
                TerminalStatusInfo.IsCompleted = false;

                CallBack.ConfirmCardReaderInfo();
            }
            setAlertAction(AlertActionType.None);

        }

        #region "delegate

        /// <summary>
        /// Three outcomes: a step that does not continue ends in the error handler, a step with no
        /// next flow ends in the finish handler, and otherwise the next step is started.
        /// </summary>
        protected
        override void DidReceiveResult(EMVCore.TorvovanTerminal.FlowState.FlowState flowState, FlowStateResult result)
        {
            // Cleared first so that FlowTerminalStatusSend, which the end handlers can reach, does
            // not cancel the step that has just reported.
            this.setFlow(null);
            if (!result.IsContinuation)
            {
                //処理中断
                CurrentFlowDidError(flowState);
                return;
            }

            if (result.NextFlow == null)
            {
                CurrentFlowDidFinished(flowState);
                return;
            }

            var nextFlow = result.NextFlow;
            // The next step gets the same manager and callback, and the name of the step that just
            // finished, so the whole chain uses one reader session.
            this.setFlow(nextFlow.InitWithDelegate(DidReceiveResult, this.TorvovanManager, flowState.ClassName(), result.NextArgs));
            getFlow().Execute();
        }

        /// <summary>
        /// Closes the session, then picks a reaction by flow type; cases that do not return fall
        /// through to the retry message at the end.
        /// </summary>
        protected
        override void CurrentFlowDidError(EMVCore.TorvovanTerminal.FlowState.FlowState flowState)
        {
            this.TorvovanManager.CloseSession();
            this.TorvovanManager = null;
            CallBack.CloseIndicator();
            setAlertAction(AlertActionType.None);

            var statusArgs = this.getTMLStatusArgs();
            switch (statusArgs.FlowType)
            {
                // If the result is already treated, goes straight to the card-reader info screen;
                // if not, it sets the pending action so the retry dialog leads there.
                case TerminalStatusStateArgs.TerminalStatusFlowType.GetDeviceInfo:
                    {
                        if (flowState.Result.IsTreated)
                        {
                            //ターミナル設定
                            TerminalStatusInfo.IsCompleted = false;
                            CallBack.ConfirmCardReaderInfo();
                            return;
                        }
                        else
                        {
                            setAlertAction(AlertActionType.ConfirmCardReaderInfo);
                        }
                        break;
                    }
                // If the result is not treated, no pending action is set, so the retry dialog only
                // shows the message.
                case TerminalStatusStateArgs.TerminalStatusFlowType.TechnicalConformity:
                    {
                        if (flowState.Result.IsTreated)
                        {
                            //ターミナル設定
                            TerminalStatusInfo.IsCompleted = false;
                            CallBack.ConfirmCardReaderInfo();
                            return;
                        }
                        break;
                    }
                // An untreated failure still goes on to the log-send chain and does not show the
                // dialog; a treated one shows the retry message.
                case TerminalStatusStateArgs.TerminalStatusFlowType.UpdateDevice:
                    {
                        if (!flowState.Result.Treated)
                        {
                            //[PL]ステータス情報送信 - H5返信受信ファイル(FlowState＝REQ_STATE_TREATED)以外の場合
                            FlowTerminalStatusSend(flowState);
                            TerminalStatusInfo.IsCompleted = false;
                            return;
                        }
                        break;
                    }
                // After a completed update, a log-send failure still re-reads the device with a
                // new manager, because the old one was closed above.
                case TerminalStatusStateArgs.TerminalStatusFlowType.SendLog:
                    {
                        if (getTMLStatusArgs().IsCompletedUpdate)
                        {
                            //1）接続処理	※共通処理
                            this.TorvovanManager = new EAManager();
                            var terminalStatusConnect = new TerminalStatusConnect();

                            var args = createTMLStatusArgs(TerminalStatusStateArgs.TerminalStatusFlowType.GetDeviceInfo);
                            setFlow(terminalStatusConnect.InitWithDelegate(DidReceiveResult, this.TorvovanManager, null, args));
                            EMVCore.TorvovanTerminal.FlowState.FlowState.CancelStatus = EMVCore.TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.NONE;
                            getFlow().Execute();
                            return;
                        }
                        else
                        {
                            if (flowState.Result.IsTreated)
                            {
                                //ターミナル設定
                                TerminalStatusInfo.IsCompleted = false;
                                CallBack.ConfirmCardReaderInfo();
                                return;
                            }
                        }
                        break;
                    }
                default:
                    break;
            }
            // ShowMessage blocks until the user answers, and the handler then acts on whatever
            // pending action the cases above have set.
            DisplayInfoOKCancel_OnOKButtonClick(ShowMessages.ShowMessage(CoreMessage.GetMessage("MSG_CHECK_TITLE_1"), CoreMessage.GetMessage("MSG_FC_ERR_RETRY")));
        }

        /// <summary>
        /// Closes the session, then chooses what to do next from the flow type of the chain that
        /// just finished.
        /// </summary>
        protected
        override void CurrentFlowDidFinished(EMVCore.TorvovanTerminal.FlowState.FlowState flowState)
        {
            this.TorvovanManager.CloseSession();
            this.TorvovanManager = null;

            //＋＋＋　成功　＋＋＋　///
            Thread.Sleep(500);

            //処理中画面を閉じる
            CallBack.CloseIndicator();

            var flowType = this.getTMLStatusArgs().FlowType;
            switch (flowType)
            {

                // A device-info read either checks for needed updates (before any update) or,
                // after an update, only marks the terminal as current.
                case TerminalStatusStateArgs.TerminalStatusFlowType.GetDeviceInfo:
                    {
                        if (!getTMLStatusArgs().IsCompletedUpdate)
                        {
                            // An exact type check, so a subclass of
                            // TerminalStatusCheckRequiredVersion does not count as the
                            // version-check step.
                            if (flowState.GetType() == typeof(TerminalStatusCheckRequiredVersion))
                            {
                                var updateState = getTMLStatusArgs().UpdateState;
                                // An update is needed when the update state lists one or the
                                // reader needs remote key injection; either case only sets the
                                // flag and starts nothing here.
                                if (updateState.ExistsUpdate() || getTMLStatusArgs().NeedsRKI)
                                {
                                    //更新するアプリが必要な場合
                                    TerminalStatusInfo.ExistsUpdate = true;
                                }
                                else
                                {
                                    //  SCR-012（別＊２）
                                    var today = updateState.VersionConfirmDateWithToday();
                                    //「利用するアプリケーションのバージョン情報」の「前回確認日時」をシステム日時で更新する。
                                    updateState.SetLastOSConfirmDateWithTerminalSerial(getTMLStatusArgs().TerminalSerial, today);
                                    //「利用するアプリケーションのバージョン情報」の「前回確認日時」をシステム日時で更新する。
                                    updateState.SetLastMPIConfirmDateWithTerminalSerial(getTMLStatusArgs().TerminalSerial, today);
                                    //「カードリーダー設定情報」の「前回更新日時」を更新する。
                                    AppDelegate.Config_Updated = true;

                                    // With nothing to update, today's date is saved as the last OS
                                    // and MPI check for this terminal serial before the flag is
                                    // cleared.
                                    TerminalStatusInfo.ExistsUpdate = false;
                                }
                                TerminalStatusInfo.IsCompleted = true;
                            }
                            else
                            {
                                // The chain ended on a step other than the version check; an
                                // untreated result shows the retry dialog with the card-reader
                                // info action pending.
                                if (!flowState.Result.Treated)
                                {
                                    setAlertAction(AlertActionType.ConfirmCardReaderInfo);
                                    DisplayInfoOKCancel_OnOKButtonClick(ShowMessages.ShowMessage(CoreMessage.GetMessage("MSG_CHECK_TITLE_1"), CoreMessage.GetMessage("MSG_FC_ERR_RETRY")));
                                }
                                TerminalStatusInfo.IsCompleted = false;
                            }
                        }
                        else
                        {

                            // After an update this read is the re-check, so no update is reported
                            // any more.
                            TerminalStatusInfo.ExistsUpdate = false;
                            TerminalStatusInfo.IsCompleted = true;

                        }
                        // Reached on every device-info path that gets here, so the card-reader
                        // info screen is refreshed whatever the outcome.
                        CallBack.ConfirmCardReaderInfo();
                        break;
                    }
                case TerminalStatusStateArgs.TerminalStatusFlowType.TechnicalConformity:
                    {
                        TerminalStatusInfo.IsCompleted = true;
                        CallBack.ConfirmCardReaderInfo();
                        break;
                    }
                // Stores the outcome of the update: clears downloads, records check dates, saves
                // encrypted version data and the BDK index, then clears the update flags.
                case TerminalStatusStateArgs.TerminalStatusFlowType.UpdateDevice:
                    {
                        //一時ダウンロードファイルがあれば削除
                        var directory = new DirectoryInfo(Directory.GetCurrentDirectory() + @"\" + MPIConstant.DOWNLOAD_FILE_TEMP_PATH);
                        if (directory.Exists)
                            directory.Delete(true);
                        //断端・暗号化処理
                        var tripleDes = new EMVCore.Utility.TripleDes();

                        //  SCR-012（別＊２）
                        var today = getTMLStatusArgs().UpdateState.VersionConfirmDateWithToday();
                        //「利用するアプリケーションのバージョン情報」の「前回確認日時」をシステム日時で更新する。
                        getTMLStatusArgs().UpdateState.SetLastOSConfirmDateWithTerminalSerial(getTMLStatusArgs().TerminalSerial, today);
                        //「利用するアプリケーションのバージョン情報」の「前回確認日時」をシステム日時で更新する。
                        getTMLStatusArgs().UpdateState.SetLastMPIConfirmDateWithTerminalSerial(getTMLStatusArgs().TerminalSerial, today);
                        // Each config entry is saved as "key:value", encrypted with TripleDes and
                        // Base64-encoded; for example, key K with version 3 is stored as the
                        // encrypted form of "K:3".
                        if (getTMLStatusArgs().UpdateState.ExistsConfigUpdate())
                        {
                            //MPI
                            var configVersions = new System.Collections.Specialized.StringCollection();
                            foreach (var key in getTMLStatusArgs().LatestConfigVersions.Keys)
                            {
                                var version = Convert.ToBase64String(tripleDes.Encryptor(key + ":" + getTMLStatusArgs().LatestConfigVersions[key]));
                                configVersions.Add(version);
                            }
                            MPISettingsXML.Value.TermInfo.Last_Config_Version = Convert.ToBase64String(tripleDes.Encryptor(AppDelegate.Latest_Config_Version));
                            MPISettingsXML.Value.TermInfo.Last_Config_Versions = configVersions;
                        }

                        //「カードリーダー設定情報」の「前回更新日時」を更新する。
                        AppDelegate.Config_Updated = true;

                        // The BDK index is written whether or not a config update took place.
                        MPISettingsXML.Value.TermInfo.Last_BDK_Index = Convert.ToBase64String(tripleDes.Encryptor(AppDelegate.Latest_BDK_Index));

                        //Save settings
                        MPISettingsXML.Save();

                        //------------------
                        //処理完了
                        TerminalStatusInfo.ExistsUpdate = false;
                        TerminalStatusInfo.NeedsRKI = false;
                        TerminalStatusInfo.BDKIndex = AppDelegate.Latest_BDK_Index;
                        // Set before the branch below, so the log-send chain that follows can see
                        // that the update finished.
                        getTMLStatusArgs().CompletedUpdate = true;

                        // Without an OS update, the log-send chain starts next; with one, the
                        // device is read again if the update is marked complete.
                        if (!getTMLStatusArgs().UpdateState.ExistsOSUpdate())
                        {
                            //MST読取と同じ処理を続行する
                            FlowTerminalStatusSend(flowState);
                        }
                        else
                        {
                            if (getTMLStatusArgs().IsCompletedUpdate)
                            {

                                //1）接続処理	※共通処理
                                this.TorvovanManager = new EAManager();
                                var terminalStatusConnect = new TerminalStatusConnect();

                                var args = createTMLStatusArgs(TerminalStatusStateArgs.TerminalStatusFlowType.GetDeviceInfo);
                                setFlow(terminalStatusConnect.InitWithDelegate(DidReceiveResult, this.TorvovanManager, null, args));
                                EMVCore.TorvovanTerminal.FlowState.FlowState.CancelStatus = EMVCore.TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.NONE;
                                getFlow().Execute();

                                return;
                            }
                        }
                        break;
                    }
                // Only a log send after a completed update leads to another device read; otherwise
                // nothing further starts and no screen callback is made.
                case TerminalStatusStateArgs.TerminalStatusFlowType.SendLog:
                    {
                        if (getTMLStatusArgs().IsCompletedUpdate)
                        {
                            //1）接続処理	※共通処理
                            this.TorvovanManager = new EAManager();
                            var terminalStatusConnect = new TerminalStatusConnect();

                            var args = createTMLStatusArgs(TerminalStatusStateArgs.TerminalStatusFlowType.GetDeviceInfo);
                            setFlow(terminalStatusConnect.InitWithDelegate(DidReceiveResult, this.TorvovanManager, null, args));
                            EMVCore.TorvovanTerminal.FlowState.FlowState.CancelStatus = EMVCore.TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.NONE;
                            getFlow().Execute();
                        }
                        break;
                    }
                default:
                    break;
            }
        }

        /// <summary>
        /// Starts a log-send chain, and is called from the end handlers after they have closed and
        /// nulled the manager.
        /// </summary>
        private
        void FlowTerminalStatusSend(EMVCore.TorvovanTerminal.FlowState.FlowState flowState)
        {
            // A new manager is made only when none exists, which is the normal case after
            // CurrentFlowDidError or CurrentFlowDidFinished.
            if (this.TorvovanManager == null)
                this.TorvovanManager = new EAManager();

            //接続未完処理完了
            if (getFlow() != null)
                getFlow().Cancel();

            var terminalStatusConnect = new TerminalStatusConnect();
            var args = createTMLStatusArgs(TerminalStatusStateArgs.TerminalStatusFlowType.SendLog);
            setFlow(terminalStatusConnect.InitWithDelegate(DidReceiveResult, TorvovanManager, null, args));

            EMVCore.TorvovanTerminal.FlowState.FlowState.CancelStatus = EMVCore.TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.NONE;

            getFlow().Execute();
        }

        #endregion


        /// <summary>
        /// Returns the single shared args object with its FlowType set, so an earlier chain that
        /// still holds a reference also sees the change.
        /// </summary>
        private
        TerminalStatusStateArgs createTMLStatusArgs(TerminalStatusStateArgs.TerminalStatusFlowType flowType)
        {
            if (this.tmlStatusArgs == null)
                setTMLStatusArgs(new TerminalStatusStateArgs());

            getTMLStatusArgs().FlowType = flowType;

            switch (this.getTMLStatusArgs().FlowType)
            {
                case TerminalStatusStateArgs.TerminalStatusFlowType.GetDeviceInfo:
                    // Clearing UpdateState before a device read means the version check builds it
                    // again rather than reusing an earlier result.
                    this.getTMLStatusArgs().UpdateState = null;
                    break;
                case TerminalStatusStateArgs.TerminalStatusFlowType.TechnicalConformity:

                    break;
                case TerminalStatusStateArgs.TerminalStatusFlowType.UpdateDevice:

                    break;
                case TerminalStatusStateArgs.TerminalStatusFlowType.SendLog:
                    break;
                default:
                    break;
            }

            return getTMLStatusArgs();
        }
    }
}
