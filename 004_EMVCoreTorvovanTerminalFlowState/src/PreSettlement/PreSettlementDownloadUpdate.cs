/*
 * Downloads each pending OS, MPI or config package from the management server into a per-type
 * folder under the temporary download folder, one package per pass of this state. Execute asks the
 * UpdateStateArgs built by PreSettlementCheckRequiredVersion for the next file type. Downloading
 * requires the app to run as administrator; otherwise the session closes and the user returns to
 * the terminal screen. DownloadProcess fetches the file and either unpacks a zip or writes the
 * file as is. UpdateDidFinish records the folder for that type and either chains a new instance of
 * this state for the next file or hands over to PreSettlementSelectUpdateFile.
 */
using System;
using System.Linq;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;
using System.Windows;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.Utility;
using System.IO;
using System.IO.Compression;
using System.Net;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementDownloadUpdate : HttpFlowState
    {
        private PreSettlementStateArgs _Args;

        /// <summary>
        /// Per-type subfolder chosen in DownloadProcess. UpdateDidFinish joins it with the temp
        /// folder to record where this type's files landed.
        /// </summary>
        private string _DownLoadDir;

        public PreSettlementDownloadUpdate()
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

        private string DownLoadDir()
        {
            return _DownLoadDir;
        }

        private void SetDownLoadDir(string value)
        {
            _DownLoadDir = value;
        }

        #region 抽象メソッドを実装する

        //ショーメソッドのメッセージボックスの結果を返すためのコールバックメソッド
        private void callBack(System.Windows.MessageBoxResult result)
        {

            // The button pressed is not examined. Any failure ends the flow with an Error result
            // marked Treated.
            FlowStateResult Result_ = Result;
            Result_.NextArgs = base.Args;
            Result_.Treated = true;
            this.RaiseResultWithLastState(FlowStateResult.RequestState.Error);

        }

        public override void Execute()
        {
            // Both terminal response handlers are cleared, so no device response is routed to a
            // state while the download runs.
            this.TorvovanManager.SetSolicitedResponseDidReceive(null);
            this.TorvovanManager.SetUnSolicitedResponseDidReceive(null);
            this.SetArgs((PreSettlementStateArgs)base.Args);

            UpdateStateArgs updateState = this.Args().UpdateState;
            // IsDownload is tried first, and SeekValidDownloadFileType only when IsDownload
            // reports nothing. When neither finds a file, UpdateDidFinish runs directly.
            bool existsDownloadFile = updateState.IsDownload();

            if (!existsDownloadFile)
            {
                existsDownloadFile = updateState.SeekValidDownloadFileType();
            }

            if (existsDownloadFile)
            {
                // When CallBack.IsRunAdmin returns false, the user is informed, the session closes
                // and control returns to the terminal screen without raising a result.
                if (!CallBack.IsRunAdmin.Invoke())
                {
                    CallBack.CloseIndicator();
                    ShowMessages.ShowMessage(CoreMessage.GetMessage("CORE_MSG_NOT_RUN_ADMIN"), CoreMessage.GetMessage("CORE_MSG_TITLE_INFO"), MessageBoxButton.OK, MessageBoxImage.Information);
                    CancelTimeout();
                    this.TorvovanManager.CloseSession();
                    CallBack.BackToTerminal();
                    return;
                }

                this.State = FlowStateResult.RequestState.WaitResponse;
                this.DownloadProcess(updateState.DownloadFileType, updateState.DownloadFileID());
            }
            else
            {
                this.UpdateDidFinish();
            }

            return;
        }

        #endregion

        #region 内部で使用するメソッドをprivateで実装する

        /// <summary>
        /// ファイルダウンロード
        /// </summary>
        /// <param name="downloadFileType"></param>
        private void DownloadProcess(UpdateStateArgs.UpdateStateDownloadFileType downloadFileType, string downloadFileID)
        {
            // DLファイルの更新処理: 前回のダウンロードデータをクリアする
            AppDelegate.ByteDownLoadFile = null;

            string downloadFileTypeStr = null;

            // Each type maps to its own subfolder and server type name. For example, Config
            // selects DOWNLOAD_FILE_TYPE_CONFIG_PATH and DOWNLOAD_FILE_TYPE_CONFIG.
            switch (downloadFileType)
            {
                case UpdateStateArgs.UpdateStateDownloadFileType.OS:
                    this.SetDownLoadDir(MPIConstant.DOWNLOAD_FILE_TYPE_OS_PATH);
                    downloadFileTypeStr = MPIConstant.DOWNLOAD_FILE_TYPE_OS;
                    break;

                case UpdateStateArgs.UpdateStateDownloadFileType.MPI:
                    this.SetDownLoadDir(MPIConstant.DOWNLOAD_FILE_TYPE_MPI_PATH);
                    downloadFileTypeStr = MPIConstant.DOWNLOAD_FILE_TYPE_MPI;
                    break;

                case UpdateStateArgs.UpdateStateDownloadFileType.Config:
                    this.SetDownLoadDir(MPIConstant.DOWNLOAD_FILE_TYPE_CONFIG_PATH);
                    downloadFileTypeStr = MPIConstant.DOWNLOAD_FILE_TYPE_CONFIG;
                    break;
                default:
                    break;
            }

            CallBack.ShowIndicator(CoreMessage.GetMessage("CORE_MSG_CHECK_REQUIRED_VERSION"), this.CancelProcessing);

            // 実行ファイルのフォルダにDLしたファイルを格納するフォルダ(※この中身を削除するので、別名でZIPファイルを保存)
            string currentAppFolder = System.IO.Directory.GetCurrentDirectory();
            // Directory.GetCurrentDirectory returns the process's working directory, so both temp
            // paths follow the working directory at run time.
            string zipDownLoadDir = currentAppFolder + "\\" + MPIConstant.DOWNLOAD_FILE_TEMP_PATH;

            HttpCommunication oHttpComm = HttpCommunicationAPIUtil.httpCommunicationWithTMSDownloadFile(downloadFileTypeStr, downloadFileID);

            TypeResponseData responseData = oHttpComm.ExecutePost();
            // A failed request and a 408 status both report CORE_MSG_FAILED_COMM and end through
            // callBack.
            if (!responseData.Result)
            {
                CallBack.CloseIndicator();
                callBack(ShowMessages.ShowMessage(CoreMessage.GetMessage("CORE_MSG_FAILED_COMM"), CoreMessage.GetMessage("CORE_MSG_TITLE_ERROR")));
                return;
            }

            if (responseData.StatusCode.Equals(HttpStatusCode.RequestTimeout))
            {
                CallBack.CloseIndicator();
                callBack(ShowMessages.ShowMessage(CoreMessage.GetMessage("CORE_MSG_FAILED_COMM"), CoreMessage.GetMessage("CORE_MSG_TITLE_ERROR")));
                return;

            }

            //保存先のフォルダが存在するかを確認し、出来なければ作る
            bool isSuccess = true;

            //downloadFileIDではなくファイル名を切り出す
            string fileName = string.Empty;

            // The file name is the last '/'-separated segment of AppDelegate.DownLoadFileURL. For
            // example, "a/b/update.zip" gives "update.zip". An empty URL, or one ending in '/',
            // yields no name and fails the download.
            if (string.IsNullOrEmpty(AppDelegate.DownLoadFileURL))
            {
                isSuccess = false;
            }
            else
            {
                string[] params_download = AppDelegate.DownLoadFileURL.Split('/');
                fileName = Path.GetFileName(params_download[params_download.Length - 1]);
                if (string.IsNullOrEmpty(fileName))
                {
                    isSuccess = false;
                }
            }

            //ZIPの一時ファイル作成ディレクトリを作成
            DirectoryInfo oDirZipDownLoad = Directory.CreateDirectory(zipDownLoadDir);

            // CreateDirectory also returns an existing folder, so Exists is true whether or not
            // the folder was just created.
            if (!oDirZipDownLoad.Exists)
            {
                isSuccess = false;
            }

            //DLファイルがnullの場合
            if (AppDelegate.ByteDownLoadFile == null)
            {
                // ByteDownLoadFile was nulled at the start of this method, so null here means this
                // request produced no bytes.
                isSuccess = false;
            }

            if (isSuccess)
            {
                //アップデートファイル保存場所
                string strUpDataUnZipPlace = currentAppFolder + "\\" + MPIConstant.DOWNLOAD_FILE_TEMP_PATH + "\\" + DownLoadDir();

                if (!Directory.Exists(strUpDataUnZipPlace))
                {
                    DirectoryInfo oDirUpData = Directory.CreateDirectory(strUpDataUnZipPlace);
                    if (!oDirUpData.Exists) { isSuccess = false; }
                }

                if (isSuccess)
                {
                    //ファイル名にZipファイルがふくまれていた場合は、Zipファイルを解凍。含まれていない場合は、解凍を行わない
                    if (fileName.Contains(".zip"))
                    {
                        // Any name containing ".zip" anywhere is treated as an archive. It is
                        // saved in the temp folder, then extracted into the type subfolder.
                        System.IO.File.WriteAllBytes(zipDownLoadDir + "\\" + fileName, AppDelegate.ByteDownLoadFile);
                        ZipFile.ExtractToDirectory(zipDownLoadDir + "\\" + fileName, strUpDataUnZipPlace);

                    }
                    else
                    {
                        // 決まった形式のファイル
                        System.IO.File.WriteAllBytes(strUpDataUnZipPlace + "\\" + fileName, AppDelegate.ByteDownLoadFile);
                        // Only the plain-file branch checks the result on disk. The zip branch
                        // relies on WriteAllBytes and ExtractToDirectory completing without
                        // throwing.
                        if (!File.Exists(strUpDataUnZipPlace + "\\" + fileName)) { isSuccess = false; }
                    }
                }

                //ZIPの一時ファイルを削除
                System.IO.File.Delete(zipDownLoadDir + "\\" + fileName);
            }

            if (isSuccess)
            {
                this.UpdateDidFinish();
            }
            else
            {
                CallBack.CloseIndicator();
                callBack(ShowMessages.ShowMessage(CoreMessage.GetMessage("CORE_MSG_FAILED_DOWNLOAD"), CoreMessage.GetMessage("CORE_MSG_TITLE_ERROR")));
            }
        }

        private void UpdateDidFinish()
        {
            //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
            if (TorvovanTerminal.FlowState.FlowState.CancelStatus == TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }
            if (TorvovanTerminal.FlowState.FlowState.CancelStatus == TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            FlowStateResult Result_ = Result;
            // PreSettlementSelectUpdateFile is the default next state. It is replaced by another
            // download only when not everything is downloaded and a further valid type is found.
            Result_.NextFlow = new PreSettlementSelectUpdateFile();

            UpdateStateArgs updateState = this.Args().UpdateState;

            if (!updateState.IsAllDownloaded())
            {
                string string_downLoadDir = null;
                // The recorded folder is the same temp/type path the file was written or unpacked
                // into.
                string_downLoadDir = System.IO.Directory.GetCurrentDirectory() + "\\" + MPIConstant.DOWNLOAD_FILE_TEMP_PATH + "\\" + DownLoadDir();

                this.Args().UpdateState.SetUpdateInfoWithDownloadFileType(updateState.DownloadFileType, string_downLoadDir);

                // The new instance receives the same args, so its Execute continues from the
                // UpdateState left here.
                bool existsDownloadFile = updateState.SeekValidDownloadFileType();

                if (existsDownloadFile)
                {
                    Result_.NextFlow = new PreSettlementDownloadUpdate();
                }
            }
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

            // Nothing here aborts an HTTP request in progress. A confirmed cancel takes effect
            // when UpdateDidFinish checks CancelStatus.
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

                this.TorvovanManager.CloseSession();
                CallBack.BackToTerminal();
            }
            else
            {
                //★960　途中で画面遷移を行うと、処理を中断するところの不具合を修正する
                TorvovanTerminal.FlowState.FlowState.CancelStatus = TorvovanTerminal.FlowState.FlowState.FlowStateCancelStatus.NONE;

                // Declining restores NONE and shows the indicator again with this handler; the
                // stopped timeout is not restarted.
                CallBack.ShowIndicator(CoreMessage.GetMessage("CORE_MSG_CHECK_REQUIRED_VERSION"),
                                        CancelProcessing);
            }
        }
        #endregion
    }
}
