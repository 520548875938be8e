/*
 * Downloads one update file from the management server for the current download type (OS, MPI or
 * config), stores it in a per-type folder under the temporary download folder, and then hands
 * control to the next flow state. Execute decides whether a download is due. Download runs a
 * blocking POST and then writes or unzips the returned bytes. PerformedNextFlow either queues
 * another TerminalStatusDownloadUpdate for the next pending type or moves on to
 * TerminalStatusConnect. The file name is read from AppDelegate.DownLoadFileURL and the bytes from
 * AppDelegate.ByteDownLoadFile once the request returns. CancelDownload and PerformedNextFlow
 * coordinate through FlowState.CancelStatus while the cancelable indicator is shown.
 */
using System;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Net;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.Properties;

namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.Update
{
    public class TerminalStatusDownloadUpdate : HttpFlowState
    {
        /// <summary>
        /// Typed view of Args, set at the start of Execute and read again in PerformedNextFlow.
        /// </summary>
        private TerminalStatusStateArgs LocalArgs { get; set; }
        /// <summary>
        /// Per-type subfolder chosen in Download and used by PerformedNextFlow to record where the
        /// file landed; it stays unset when Execute skips the download.
        /// </summary>
        private string DownloadFolder { get; set; }

        
        public override void Execute()
        {
            LocalArgs = (TerminalStatusStateArgs)Args;
            UpdateStateArgs Update = LocalArgs.UpdateState;
            // SeekValidDownloadFileType is evaluated only when IsDownload is false; when neither
            // holds, nothing is downloaded and the flow moves straight on.
            if (Update.IsDownload() || Update.SeekValidDownloadFileType())
            {

                State = FlowStateResult.RequestState.WaitResponse;
                Download(Update.DownloadFileType, Update.DownloadFileID());
            }
            else
            {
                PerformedNextFlow();
            }
        }

        
        private void Download(UpdateStateArgs.UpdateStateDownloadFileType type, string id)
        {
            // Cleared before the request so that bytes left over from an earlier download cannot
            // pass the null check further down.
            AppDelegate.ByteDownLoadFile = null;
            bool IsSuccess = true;
            string fileType = null;

            // A type matching no case leaves fileType null and DownloadFolder at whatever value it
            // already had.
            switch (type)
            {
                case UpdateStateArgs.UpdateStateDownloadFileType.OS:
                    DownloadFolder = MPIConstant.DOWNLOAD_FILE_TYPE_OS_PATH;
                    fileType = MPIConstant.DOWNLOAD_FILE_TYPE_OS;
                    break;

                case UpdateStateArgs.UpdateStateDownloadFileType.MPI:
                    DownloadFolder = MPIConstant.DOWNLOAD_FILE_TYPE_MPI_PATH;
                    fileType = MPIConstant.DOWNLOAD_FILE_TYPE_MPI;
                    break;

                case UpdateStateArgs.UpdateStateDownloadFileType.Config:
                    DownloadFolder = MPIConstant.DOWNLOAD_FILE_TYPE_CONFIG_PATH;
                    fileType = MPIConstant.DOWNLOAD_FILE_TYPE_CONFIG;
                    break;
            }
            // CancelDownload is the indicator's cancel handler and may reopen this same indicator
            // if the user declines to cancel.
            CallBack.ShowIndicator(CoreMessage.GetMessage("dialog_migrating_home"), CancelDownload);
            var httpRequest = HttpCommunicationAPIUtil.httpCommunicationWithTMSDownloadFile(fileType, id
);
            var structResponseData= httpRequest.ExecutePost();
            // Both a failed request and an HTTP 408 close the indicator and end the state as Error
            // through SetMessageShow, with the same failure message.
            if (!structResponseData.Result)
            {
                CallBack.CloseIndicator();
                SetMessageShow(ShowMessages.ShowMessage(CoreMessage.GetMessage("request_EA_no_execution")
, CoreMessage.GetMessage("title_download_failed")));
                return;
            }

            if (structResponseData.StatusCode.Equals(HttpStatusCode.RequestTimeout))
            {
                CallBack.CloseIndicator();
                SetMessageShow(ShowMessages.ShowMessage(CoreMessage.GetMessage("request_EA_no_execution"), CoreMessage.GetMessage("title_download_failed")));
                return;
            }
            string _strDownloadFileName = string.Empty;
            // The local name is the last '/'-separated part of the URL; for example,
            // .../files/pkg.zip gives pkg.zip. An empty name, "." or ".." is rejected so that the
            // write below cannot resolve to the folder itself or its parent.
            if (string.IsNullOrEmpty(AppDelegate.DownLoadFileURL))
            {
                IsSuccess = false;
            }
            else
            {
                string[] _strArrayDownloadFileName = AppDelegate.DownLoadFileURL.Split('/');
                _strDownloadFileName = Path.GetFileName(_strArrayDownloadFileName[_strArrayDownloadFileName.Length - 1]);
                if (string.IsNullOrEmpty(_strDownloadFileName) || _strDownloadFileName == "." || _strDownloadFileName == "..")
                {
                    IsSuccess = false;
                }

            }
            // tempPath is built from the process's current directory, and CreateDirectory returns
            // the existing folder when it is already there.
            string tempPath = Directory.GetCurrentDirectory() + @"\" + MPIConstant.DOWNLOAD_FILE_TEMP_PATH;
            DirectoryInfo DirctTempPath = Directory.CreateDirectory(tempPath);
            if (!DirctTempPath.Exists)
            {
                IsSuccess = false;
            }
            // No bytes means there is nothing to write, so the whole step counts as failed.
            if (AppDelegate.ByteDownLoadFile == null)
            {
                IsSuccess = false;

            }
            if (IsSuccess)
            {
                // filePath is the per-type folder inside tempPath, that is, current directory\temp
                // folder\DownloadFolder.
                string filePath = Directory.GetCurrentDirectory() + @"\" + MPIConstant.DOWNLOAD_FILE_TEMP_PATH + @"\" + DownloadFolder;
                if (!Directory.Exists(filePath))
                {
                    DirectoryInfo DirctPath = Directory.CreateDirectory(filePath);
                    if (!DirctPath.Exists)
                    {
                        IsSuccess = false;
                    }
                }

                if (IsSuccess)
                {
                    // Any name containing ".zip" is first written to tempPath and then extracted
                    // into filePath. Other files are written straight into filePath and checked
                    // for existence afterwards.
                    if (_strDownloadFileName.Contains(".zip"))
                    {
                        File.WriteAllBytes(tempPath + @"\" + _strDownloadFileName, AppDelegate.ByteDownLoadFile);
                        ZipFile.ExtractToDirectory(tempPath + @"\" + _strDownloadFileName, filePath);
                    }
                    else
                    {
                        File.WriteAllBytes(filePath + @"\" + _strDownloadFileName, AppDelegate.ByteDownLoadFile);
                        if (!File.Exists(filePath + @"\" + _strDownloadFileName))
                        {
                            IsSuccess = false;
                        }
                    }
                }

                // Removes the archive copy from tempPath. For a non-zip file there is no file at
                // this path, and File.Delete does nothing for a missing file.
                File.Delete(tempPath + @"\" + _strDownloadFileName);
            }

            // Any failed check above shows the failure message and ends in Error. Success
            // continues through PerformedNextFlow, which leaves the indicator open for the next
            // state.
            if (IsSuccess)
            {
                PerformedNextFlow();
                return;
            }
            else
            {
                CallBack.CloseIndicator();
                SetMessageShow(ShowMessages.ShowMessage(CoreMessage.GetMessage("request_ea_no_execution"), CoreMessage.GetMessage("title_download_failed")));
                return;

            }

        }

        /// <summary>
        /// The message box result is ignored, so every failure path ends the state as Error.
        /// </summary>
        private void SetMessageShow(System.Windows.MessageBoxResult result)
        {
            RaiseResultWithLastState(FlowStateResult.RequestState.Error);
        }

        /// <summary>
        /// Performs the next flow.
        /// </summary>
        private void PerformedNextFlow()
        {
            // WAIT means the cancel confirmation from CancelDownload is still open, so
            // CancelStatusWait is called before the status is read again. A CANCEL outcome stops
            // here without raising any result.
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
            {
                return;
            }
            // The default next flow is TerminalStatusConnect. While download types remain, the
            // current type's folder is stored in UpdateState, and if another valid type is found
            // this class is queued again with the same Args, so one instance runs per file type.
            FlowStateResult continueState = Result;
            continueState.NextFlow = new TerminalStatusConnect();
            UpdateStateArgs update = LocalArgs.UpdateState;
            if (!update.IsAllDownloaded())
            {
                string tempPath = string.Empty;
                tempPath = Directory.GetCurrentDirectory() + @"\" + MPIConstant.DOWNLOAD_FILE_TEMP_PATH + @"\" + DownloadFolder;
                LocalArgs.UpdateState.SetUpdateInfoWithDownloadFileType(update.DownloadFileType, tempPath);

                bool hasDownLoadFile = update.SeekValidDownloadFileType();
                if (hasDownLoadFile)
                {
                    continueState.NextFlow = new TerminalStatusDownloadUpdate();
                }
            }

            continueState.NextArgs = Args;
            continueState.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        /// <summary>
        /// Sets WAIT first so that PerformedNextFlow holds off while the dialog is open. OK cancels
        /// the flow and closes the session; declining restores NONE and shows the indicator again
        /// with this same handler.
        /// </summary>
        private void CancelDownload()
        {
            FlowState.CancelStatus = FlowState.FlowStateCancelStatus.WAIT;
            CancelTimeout();
            CallBack.CloseIndicator();
            if (ShowMessages.ShowMessage(CoreMessage.GetMessage("confirm_cancel_download_message"), CoreMessage.GetMessage("confirm_cancel_title"), System.Windows.MessageBoxButton.OKCancel) == System.Windows.MessageBoxResult.OK)
            {
                FlowState.CancelStatus = FlowState.FlowStateCancelStatus.CANCEL;
                TorvovanManager.CloseSession();
                CallBack.ConfirmCardReaderInfo();
            }
            else
            {
                FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;
                CallBack.ShowIndicator(CoreMessage.GetMessage("dialog_migrating_home"), CancelDownload);
            }
        }
    }
}
