/*
 * Before settlement, this asks the management server which OS, MPI and config versions are
 * required, caches the answers in static AppDelegate fields, and builds the update plan for
 * PreSettlementDownloadUpdate. Execute branches on those cached fields. A null Latest_OS_Version
 * triggers the required-version POST, a null Latest_Config_Version triggers the config-check POST,
 * and once both are known PreSettlementDidFinish runs CreateUpdateState and moves on. An HTTP or
 * API failure closes the indicator, shows an error and ends with an Error result through callBack.
 * CancelProcessing sets the shared CancelStatus, and PreSettlementDidFinish checks it, so a cancel
 * confirmed during a request stops the flow there.
 */
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Linq;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.Others.Utility;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;
using EMVCore.Common;
using EMVCore.Utility;
using EMVCore.Properties;
using System.Net;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementCheckRequiredVersion : HttpFlowState
    {
        /// <summary>
        /// Typed copy of base.Args, set at the start of Execute. Every other method reads it
        /// through Args(), so none of them may run before Execute.
        /// </summary>
        private PreSettlementStateArgs _Args;

        public PreSettlementCheckRequiredVersion()
        {
        }

        private PreSettlementStateArgs Args()
        {
            return _Args;
        }

        private void SetArgs(PreSettlementStateArgs value)
        {
            _Args = value;
        }

        #region 抽象メソッドを実装する
        
        //ショーメソッドのメッセージボックスの結果を返すためのコールバックメソッド
        private void callBack(System.Windows.MessageBoxResult result)
        {
            // The message-box result is not examined. Whichever button is pressed, the same args
            // are handed on marked Treated and the state reports Error, which ends this flow.
            FlowStateResult result_ = Result;
            result_.NextArgs = base.Args;
            result_.Treated = true;
            this.RaiseResultWithLastState(FlowStateResult.RequestState.Error);
        }

        public override void Execute()
        {
            // Every later step assumes base.Args is a PreSettlementStateArgs; any other type makes
            // this cast throw InvalidCastException.
            this.SetArgs((PreSettlementStateArgs)base.Args);

            // The Latest_* values are static on AppDelegate. Once an earlier run has fetched them,
            // this branch skips the server and only recomputes NeedsRKI from the cached index.
            if (AppDelegate.Latest_OS_Version == null)
            {
                this.HttpCommunicationProcess();
            }
            else
            {
                TripleDes tripleDes = new TripleDes();
                // NeedsRKI is true when the server's BDK index differs from the one stored
                // encrypted and Base64-encoded in the MPI settings. For example, a latest "5"
                // against a stored "3" gives true, and equal strings give false. string.Equals is
                // ordinal and case-sensitive.
                Args().NeedsRKI = !AppDelegate.Latest_BDK_Index.Equals(tripleDes.Decryptor(Convert.FromBase64String(MPISettingsXML.Value.TermInfo.Last_BDK_Index)));

                if (AppDelegate.Latest_Config_Version == null)
                {
                    this.DownloadCheckConfigProcess();
                }
                else
                {
                    this.PreSettlementDidFinish();
                }
            }
            

            return;
        }

        #endregion

        #region 内部で使用するメソッドをprivateで実装する
        private void HttpCommunicationProcess()
        {
            // The indicator's cancel button is wired to CancelProcessing, which can change the
            // shared CancelStatus while the POST below is still running.
            CallBack.ShowIndicator(CoreMessage.GetMessage("CORE_MSG_CHECK_REQUIRED_VERSION"), CancelProcessing);

            HttpCommunication oHttpComm = HttpCommunicationAPIUtil.httpCommunicationWithTMSGetRequiredEnv(Args().TransactionState.TerminalSerial);
            TypeResponseData responseData = oHttpComm.ExecutePost();

            // A false Result covers a failed request, and a 408 status is handled separately below
            // with the same message. Both paths close the indicator before the modal error box and
            // end through callBack.
            if (!responseData.Result)
            {
                CallBack.CloseIndicator();
                callBack(ShowMessages.ShowMessage(CoreMessage.GetMessage("CORE_MSG_FAILED_GET_REQUIRED_VERSION"), CoreMessage.GetMessage("CORE_MSG_TITLE_ERROR")));
                return;
            }

            if (responseData.StatusCode.Equals(HttpStatusCode.RequestTimeout))
            {
                CallBack.CloseIndicator();
                callBack(ShowMessages.ShowMessage(CoreMessage.GetMessage("CORE_MSG_FAILED_GET_REQUIRED_VERSION"), CoreMessage.GetMessage("CORE_MSG_TITLE_ERROR")));
                return;
            }

            XMLParser xmlParser = new XMLParser();
            // The XML reply is flattened into a key/value map. The Set*ApiResult methods index it
            // directly, so a missing key throws KeyNotFoundException.
            Dictionary<string, string> paramList = xmlParser.ParseXML(responseData.Contents);

            //APIErrorが発生すると(0:Not Fond等)終了する
            if (!SetRequiredVersionApiResult(paramList))
            {
                // The error message and the Error result were already raised inside
                // SetRequiredVersionApiResult.
                return;
            }

            // When AppDelegate reports the config as already updated, the config check is skipped
            // even if Latest_Config_Version is still null.
            if (!AppDelegate.IsConfigUpdated)
            {
                if (AppDelegate.Latest_Config_Version == null)
                {
                    this.DownloadCheckConfigProcess();
                }
                else
                {
                    this.PreSettlementDidFinish();
                }
            }
            else
            {
                this.PreSettlementDidFinish();
            }
        }

        private void DownloadCheckConfigProcess()
        {
            CallBack.ShowIndicator(CoreMessage.GetMessage("CORE_MSG_CHECK_REQUIRED_VERSION"), CancelProcessing);

            // Same request and error pattern as HttpCommunicationProcess, but against the
            // config-check API. On success it stores the config version and download id, then
            // finishes.
            HttpCommunication oHttpComm = HttpCommunicationAPIUtil.httpCommunicationWithTMSCheckConf(Args().TransactionState.TerminalSerial);
            TypeResponseData responseData = oHttpComm.ExecutePost();

            if (!responseData.Result)
            {
                CallBack.CloseIndicator();
                callBack(ShowMessages.ShowMessage(CoreMessage.GetMessage("CORE_MSG_FAILED_GET_REQUIRED_VERSION"), CoreMessage.GetMessage("CORE_MSG_TITLE_ERROR")));
                return;
            }

            if (responseData.StatusCode.Equals(HttpStatusCode.RequestTimeout))
            {
                CallBack.CloseIndicator();
                callBack(ShowMessages.ShowMessage(CoreMessage.GetMessage("CORE_MSG_FAILED_GET_REQUIRED_VERSION"), CoreMessage.GetMessage("CORE_MSG_TITLE_ERROR")));
                return;
            }

            XMLParser xmlParser = new XMLParser();
            Dictionary<string, string> paramList = xmlParser.ParseXML(responseData.Contents);

            //APIErrorが発生すると(0:Not Fond等)終了する
            if (!SetCheckConfigApiResult(paramList))
            {
                return;
            }

            this.PreSettlementDidFinish();
        }

        private bool SetRequiredVersionApiResult(Dictionary<string, string> paramList)
        {
            // The result is upper-cased before the comparison, so the server's casing does not
            // matter as long as XML_KEYWORD_NORMAL is upper case.
            string resultStatus = paramList[HttpCommunicationAPIUtil.XML_MAIN_RESULT];

            if (resultStatus.ToUpper().Equals(HttpCommunicationAPIUtil.XML_KEYWORD_NORMAL))
            {
                //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
                //プロビジョニングサーバから取得した値をstaticに保持する
                AppDelegate.Latest_OS_Version = paramList[HttpCommunicationAPIUtil.XML_MAIN_MTC_CHECK_RESULT];
                AppDelegate.Latest_OS_Download_Id = paramList[HttpCommunicationAPIUtil.XML_SUB_TERM_OS_DL_ID];
                AppDelegate.Latest_MPI_Version = paramList[HttpCommunicationAPIUtil.XML_SUB_TERM_VERSION];
                AppDelegate.Latest_MPI_Download_Id = paramList[HttpCommunicationAPIUtil.XML_SUB_TERM_MPI_DL_ID];
                AppDelegate.Latest_BDK_Index = paramList[HttpCommunicationAPIUtil.XML_SUB_TERM_BDK_INDEX];

                TripleDes tripleDes = new TripleDes();
                string saveBDKIndex = tripleDes.Decryptor(Convert.FromBase64String(MPISettingsXML.Value.TermInfo.Last_BDK_Index));
                // NeedsRKI is set here as well, because Execute only computes it on the cached
                // path. This is the first-fetch path.
                Args().NeedsRKI = !AppDelegate.Latest_BDK_Index.Equals(saveBDKIndex);

                return true;
            }
            else
            {
                // Any result other than normal counts as an API error. Its code goes to
                // ShowApiErrorMessages together with the API name, and false tells the caller to
                // stop.
                string apiErrorCode = paramList[HttpCommunicationAPIUtil.XML_API_ERROR_CODE];

                CallBack.CloseIndicator();
                callBack(ShowMessages.ShowApiErrorMessages(HttpCommunicationAPIUtil.XML_SUB_TERM_API, apiErrorCode));
                return false;
            }
        }

        private bool SetCheckConfigApiResult(Dictionary<string, string> paramList)
        {
            string resultStatus = paramList[HttpCommunicationAPIUtil.XML_MAIN_RESULT];

            if (resultStatus.ToUpper().Equals(HttpCommunicationAPIUtil.XML_KEYWORD_NORMAL))
            {
                //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
                //プロビジョニングサーバから取得した値をstaticに保持する

                AppDelegate.Latest_Config_Version = paramList[HttpCommunicationAPIUtil.XML_MAIN_CONFIG_VERSION];
                AppDelegate.Latest_Config_Download_Id = paramList[HttpCommunicationAPIUtil.XML_KEYWORD_DOWNLOAD_ID];
                return true;
            }
            else
            {
                string apiErrorCode = paramList[HttpCommunicationAPIUtil.XML_API_ERROR_CODE];

                CallBack.CloseIndicator();
                // The error is reported under the download-config API name, not the
                // required-version one.
                callBack(ShowMessages.ShowApiErrorMessages(HttpCommunicationAPIUtil.XML_KEYWORD_DOWNLOAD_CONF, apiErrorCode));
                return false;
            }
        }

        private void CreateUpdateState()
        {
            // UpdateState is cleared here and assigned only at the end, so it stays null until the
            // whole plan has been built.
            Args().UpdateState = null;

            TripleDes tripleDes = new TripleDes();
            if (Args().LatestConfigVersions == null)
            {
                Args().LatestConfigVersions = new Dictionary<string, string>();
            }
            // Each stored entry decrypts to a "device,version" pair. For example, "A,1.02" sets
            // LatestConfigVersions["A"] = "1.02". A later entry for the same device overwrites an
            // earlier one, and an entry without a comma makes Split(',')[1] throw.
            foreach (string rVersion in MPISettingsXML.Value.TermInfo.Last_Config_Versions)
            {
                string decrypted = tripleDes.Decryptor(Convert.FromBase64String(rVersion));
                string jpDevice = decrypted.Split(',')[0];
                string version = decrypted.Split(',')[1];

                Args().LatestConfigVersions[jpDevice] = version;
            }

            UpdateStateArgs updateState = new UpdateStateArgs();

            // Today's confirm date is recorded on the args. EqualsVersionConfirmDateWith compares
            // against it, and the SetLast*ConfirmDate calls below pass it on.
            this.Args().VersionConfirmDate = updateState.VersionConfirmDateWithToday();

            updateState.SetDownloadFileInfoWithOSVersion(this.Args().TerminalOSVersion, this.Args().TerminalMPIVersion);

            // Saved confirm dates may be missing from settings. An empty collection then leaves
            // latest empty and the once-a-day flags at their defaults.
            StringCollection confirmDates = Settings.Default.VersionConfirmDate;
            if (confirmDates == null)
            {
                confirmDates = new StringCollection();
            }

            Dictionary<string, string> latest = new Dictionary<string, string>();

            //疎通確認日付をAppConfigから取得
            foreach (string rBase64Encrypted in confirmDates)
            {
                string rDecrypted = tripleDes.Decryptor(Convert.FromBase64String(rBase64Encrypted));

                //決済端末の端末番号から疎通確認した日付まで取得
                if (rDecrypted.Contains(this.Args().TransactionState.TerminalSerial))
                {
                    // Matching entries decrypt to "serial,kind,date". For example, "S1,K,D1" for
                    // serial S1 gives latest["K"] = "D1". Contains is a substring match, so the
                    // serial may appear in any field. Once any entry matches, both the OS and MPI
                    // keys must be present, because latest is indexed directly below.
                    latest[rDecrypted.Split(',')[1]] = rDecrypted.Split(',')[2];
                }
            }

            //もし、疎通確認した日付の情報がSettings.settingsになかったら、何もしない。
            if (latest.Count != 0)
            {
                //OSの疎通確認した日付が今日の場合は、アプリケーションが1日の再起動は早期更新しない。
                updateState.OnceDayOS = this.EqualsVersionConfirmDateWith(latest[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_OS]);
                //O330　早期更新を修正
                updateState.OnceDayMPI = this.EqualsVersionConfirmDateWith(latest[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_MPI]);
            }

            // Config versions go into the same UpdateStateArgs before the Exists* checks below
            // query it.
            updateState.SetDownloadFileInfoWithConfigVersions(this.Args().TerminalConfigVersions);

            // The terminal's OS confirm date is stored only when no OS update is pending; the MPI
            // check that follows works the same way.
            if (!updateState.ExistsOSUpdate())
            {
                //★1サービスで7時間遅延が発生するため、決済端末で疎通確認した日付を更新を統一化する
                //端末シリアルごとに疎通確認した日付を更新
                updateState.SetLastOSConfirmDateWithTerminalSerial(this.Args().TransactionState.TerminalSerial,
                    this.Args().VersionConfirmDate);
            }
            if (!updateState.ExistsMPIUpdate())
            {
                //★1サービスで7時間遅延が発生するため、決済端末で疎通確認した日付を更新を統一化する
                //端末シリアルごとに疎通確認した日付を更新
                updateState.SetLastMPIConfirmDateWithTerminalSerial(this.Args().TransactionState.TerminalSerial,
                    this.Args().VersionConfirmDate);
            }
            // Config_Updated is set when the MPI side needs nothing now (no update, or already
            // confirmed today) and no config update exists.
            if (!updateState.ExistsMPIUpdate() || updateState.OnceDayMPI)
            {
                if (!updateState.ExistsConfigUpdate())
                {
                    AppDelegate.Config_Updated = true;
                }
            }

            updateState.OnceLogin = AppDelegate.IsConfigUpdated;

            this.Args().UpdateState = updateState;

            return;
        }

        /// <summary>
        /// 文字列比較。疎通確認した日付がバージョン確認日付より同じか比較
        /// </summary>
        /// <param name="versionConfirmDate"></param>
        /// <returns></returns>
        private bool EqualsVersionConfirmDateWith(string versionConfirmDate)
        {
            // Plain ordinal string equality, so both dates must use the format produced by
            // VersionConfirmDateWithToday.
            return this.Args().VersionConfirmDate.Equals(versionConfirmDate);
        }

        private void PreSettlementDidFinish()
        {
            //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
            if (TorvovanTerminal.FlowState.FlowState.CancelStatus == TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.WAIT)
            {
                // WAIT means the cancel dialog from CancelProcessing is open. CancelStatusWait is
                // called before the status is read again, so a cancel confirmed in the meantime
                // (CANCEL) ends the flow here without raising a result.
                CancelStatusWait();
            }
            if (TorvovanTerminal.FlowState.FlowState.CancelStatus == TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            // The update plan is built only after the cancel check, so a cancelled flow never
            // reaches it.
            this.CreateUpdateState();

            FlowStateResult Result_ = Result;
            // Continuation passes the same args, now carrying UpdateState, to a new download
            // state.
            Result_.NextFlow = new PreSettlementDownloadUpdate();
            Result_.NextArgs = base.Args;
            Result_.Continuation = true;
            this.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
            return;
        }

        //キャンセル処理を行う
        private void CancelProcessing()
        {
            //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
            TorvovanTerminal.FlowState.FlowState.CancelStatus = TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.WAIT;

            // The timeout is stopped before the modal confirmation opens.
            CancelTimeout();
            //ポップアップが生成している時は閉じる
            CallBack.CloseIndicator();
            if (ShowMessages.ShowMessage(CoreMessage.GetMessage("CORE_MSG_CONFIRM_REQ_EMV_PERFORMED_CANCEL"),
                                            CoreMessage.GetMessage("CORE_MSG_SALE_CAPTURE_CANCELED_TITLE"),
                                            System.Windows.MessageBoxButton.OKCancel)
                    == System.Windows.MessageBoxResult.OK)
            {
                //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
                TorvovanTerminal.FlowState.FlowState.CancelStatus = TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.CANCEL;

                // On OK, CANCEL is set before the session is closed, so a request that completes
                // afterwards stops in PreSettlementDidFinish.
                TorvovanManager.CloseSession();
                CallBack.BackToTerminal();
            }
            else
            {
                //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
                TorvovanTerminal.FlowState.FlowState.CancelStatus = TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.NONE;

                // Declining resets the status to NONE and shows the indicator again with this same
                // handler, so cancel can be pressed again. The timeout stopped above is not
                // restarted.
                CallBack.ShowIndicator(CoreMessage.GetMessage("CORE_MSG_CHECK_REQUIRED_VERSION"),
                                        CancelProcessing);
            }
        }
        #endregion
    }
}
