/*
 * Runs three server requests one after another (system time, required environment, configuration
 * check) and then works out what the terminal needs to update. Each request is a blocking POST
 * whose XML reply is parsed into a string dictionary, and the next request runs only when the
 * reply's status_cd equals "OK", compared case-insensitively. A transport failure, a
 * RequestTimeout status or a non-OK status closes the indicator, shows a message and raises Error
 * with Result.Treated set. On success, the server's latest versions land in AppDelegate static
 * fields. PrepareUpdateState and CheckBDKIndex then compare them with what the terminal reported
 * before ReceivedResponse is raised.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;
using EMVCore.TorvovanTerminal.Others.Http;
using EMVCore.TorvovanTerminal.Others.Utility;
using EMVCore.Utility;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Net;
using System.Windows;
namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.GetInfo
{
	public class TerminalStatusCheckRequiredVersion : HttpFlowState
	{
		/// <summary>
		/// The args object handed on by the earlier states, which holds the terminal serial, the
		/// reported versions and the NeedsRKI flag that this state reads and extends.
		/// </summary>
		private TerminalStatusStateArgs stateArgs;

		public TerminalStatusCheckRequiredVersion()
		{
		}

		private TerminalStatusStateArgs GetStateArgs()
		{
			return this.stateArgs;
		}

		private void SetStateArgs(TerminalStatusStateArgs args)
		{
			this.stateArgs = args;
		}

		/// <summary>
		/// The dialog result is not consulted: whichever button closes the message, the flow ends
		/// in Error, with Treated set before the result is raised.
		/// </summary>
		private void OnErrorMessageClosed(MessageBoxResult result)
		{
			base.Result.Treated = true;
			this.RaiseResultWithLastState(FlowStateResult.RequestState.Error);
		}

		/// <summary>
		/// A pending cancel (WAIT) is waited out first; a confirmed CANCEL stops here without
		/// raising any result.
		/// </summary>
		private void RequestSystemTime()
		{
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
			{
				base.CancelStatusWait();
			}
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
			{
				return;
			}
			HttpCommunication httpCommunication = HttpCommunicationAPIUtil.httpCommunicationWithTMSGetSystime(this.GetStateArgs().TerminalSerial);
			TypeResponseData responseData = httpCommunication.ExecutePost();
			// A false Result and a RequestTimeout status are handled the same way, both with the
			// FT0001 message key.
			if (!responseData.Result)
			{
				CallBack.CloseIndicator();
				this.OnErrorMessageClosed(ShowMessages.ShowMessage(CoreMessage.GetMessage("FT0001"), CoreMessage.GetMessage("E0001")));
				return;
			}
			if (responseData.StatusCode.Equals(HttpStatusCode.RequestTimeout))
			{
				CallBack.CloseIndicator();
				this.OnErrorMessageClosed(ShowMessages.ShowMessage(CoreMessage.GetMessage("FT0001"), CoreMessage.GetMessage("E0001")));
				return;
			}
			XMLParser xmlParser = new XMLParser();
			Dictionary<string, string> parsedData = xmlParser.ParseXML(responseData.Contents);
			// On a non-OK status, CheckSystemTimeResponse has already shown its error and raised
			// Error, so a false return only needs the chain to stop here.
			if (this.CheckSystemTimeResponse(parsedData))
			{
				this.RequestRequiredEnvironment();
			}
		}

		/// <summary>
		/// Second step, reached only after an OK system-time reply; unlike the first step, it does
		/// not check for cancellation before sending.
		/// </summary>
		private void RequestRequiredEnvironment()
		{
			HttpCommunication httpCommunication = HttpCommunicationAPIUtil.httpCommunicationWithTMSGetRequiredEnv(this.GetStateArgs().TerminalSerial);
			TypeResponseData responseData = httpCommunication.ExecutePost();
			if (!responseData.Result)
			{
				CallBack.CloseIndicator();
				this.OnErrorMessageClosed(ShowMessages.ShowMessage(CoreMessage.GetMessage("FT0002"), CoreMessage.GetMessage("E0001")));
				return;
			}
			if (responseData.StatusCode.Equals(HttpStatusCode.RequestTimeout))
			{
				CallBack.CloseIndicator();
				this.OnErrorMessageClosed(ShowMessages.ShowMessage(CoreMessage.GetMessage("FT0002"), CoreMessage.GetMessage("E0001")));
				return;
			}
			XMLParser xmlParser = new XMLParser();
			Dictionary<string, string> parsedData = xmlParser.ParseXML(responseData.Contents);
			if (this.CheckRequiredEnvironmentResponse(parsedData))
			{
				this.RequestConfigCheck(this.GetStateArgs().TerminalSerial);
			}
		}

		/// <summary>
		/// Transport failures here reuse the FT0002 key, while a non-OK status from this request
		/// reports FT0003 through CheckConfigResponse.
		/// </summary>
		private void RequestConfigCheck(string terminalSerial)
		{
			HttpCommunication httpCommunication = HttpCommunicationAPIUtil.httpCommunicationWithTMSCheckConf(terminalSerial);
			TypeResponseData responseData = httpCommunication.ExecutePost();
			if (!responseData.Result)
			{
				CallBack.CloseIndicator();
				this.OnErrorMessageClosed(ShowMessages.ShowMessage(CoreMessage.GetMessage("FT0002"), CoreMessage.GetMessage("E0001")));
				return;
			}
			if (responseData.StatusCode.Equals(HttpStatusCode.RequestTimeout))
			{
				CallBack.CloseIndicator();
				this.OnErrorMessageClosed(ShowMessages.ShowMessage(CoreMessage.GetMessage("FT0002"), CoreMessage.GetMessage("E0001")));
				return;
			}
			XMLParser xmlParser = new XMLParser();
			Dictionary<string, string> parsedData = xmlParser.ParseXML(responseData.Contents);
			if (this.CheckConfigResponse(parsedData))
			{
				// Cancellation is checked again after the last reply. A confirmed cancel returns
				// before the update state is built, but the AppDelegate version fields written by
				// the Check methods stay set.
				if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
				{
					base.CancelStatusWait();
				}
				if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
				{
					return;
				}
				// Order matters: CheckBDKIndex reads AppDelegate.Latest_BDK_Index, written by
				// CheckRequiredEnvironmentResponse, and sets Continuation before the result is
				// raised.
				this.PrepareUpdateState();
				this.CheckBDKIndex();
				this.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
			}
		}

		public override void Execute()
		{
			// Sets the accessory-disconnect handler and both response handlers to null before the
			// HTTP sequence begins.
			base.TorvovanManager.SetAccessoryDidDisConnect(null);
			base.TorvovanManager.SetSolicitedResponseDidReceive(null);
			base.TorvovanManager.SetUnSolicitedResponseDidReceive(null);
			this.SetStateArgs((TerminalStatusStateArgs)base.Args);
			this.RequestSystemTime();
		}

		/// <summary>
		/// The status_cd lookup throws KeyNotFoundException if the reply lacks that key. Because it
		/// is uppercased, "ok" and "Ok" both pass.
		/// </summary>
		private bool CheckSystemTimeResponse(Dictionary<string, string> response)
		{
			string statusCode = response["status_cd"];
			if (statusCode.ToUpper().Equals("OK"))
			{
				return true;
			}
			string statusName = response["status_nm"];
			CallBack.CloseIndicator();
			this.OnErrorMessageClosed(ShowMessages.ShowApiErrorMessages("FT0001", statusName));
			return false;
		}

		private bool CheckRequiredEnvironmentResponse(Dictionary<string, string> response)
		{
			string statusCode = response["status_cd"];
			if (statusCode.ToUpper().Equals("OK"))
			{
				// All five keys must be present; any missing one throws before true is returned,
				// so no partial success is reported.
				AppDelegate.Latest_OS_Version = response["os_version"];
				AppDelegate.Latest_OS_Download_Id = response["os_download_id"];
				AppDelegate.Latest_MPI_Version = response["mpi_version"];
				AppDelegate.Latest_MPI_Download_Id = response["mpi_download_id"];
				AppDelegate.Latest_BDK_Index = response["bdk_index"];
				return true;
			}
			string statusName = response["status_nm"];
			CallBack.CloseIndicator();
			this.OnErrorMessageClosed(ShowMessages.ShowApiErrorMessages("FT0002", statusName));
			return false;
		}

		private bool CheckConfigResponse(Dictionary<string, string> response)
		{
			string statusCode = response["status_cd"];
			if (statusCode.ToUpper().Equals("OK"))
			{
				AppDelegate.Latest_Config_Version = response["config_version"];
				AppDelegate.Latest_Config_Download_Id = response["config_download_id"];
				return true;
			}
			string statusName = response["status_nm"];
			CallBack.CloseIndicator();
			this.OnErrorMessageClosed(ShowMessages.ShowApiErrorMessages("FT0003", statusName));
			return false;
		}

		private void PrepareUpdateState()
		{
            // UpdateState is cleared first and assigned only at the end, so it stays null if
            // anything below throws.
            this.GetStateArgs().UpdateState = null;
            TripleDes tripleDes = new TripleDes();
            if (GetStateArgs().LatestConfigVersions == null)
            {
                GetStateArgs().LatestConfigVersions = new Dictionary<string, string>();
            }
            // Each stored entry is Base64, then 3DES-decrypted to a "name,version" string. For
            // example, "X,1.2" sets LatestConfigVersions["X"] to "1.2". A repeated name overwrites
            // the earlier entry, fields after the second comma are ignored, and an entry with no
            // comma throws IndexOutOfRangeException.
            foreach (string encrypted in MPISettingsXML.Value.TermInfo.Last_Config_Versions)
            {
                string decrypted = tripleDes.Decryptor(System.Convert.FromBase64String(encrypted));
                string configName = decrypted.Split(',')[0];
                string configVersion = decrypted.Split(',')[1];
                GetStateArgs().LatestConfigVersions[configName] = configVersion;
            }
            UpdateStateArgs updateState = new UpdateStateArgs();
			this.GetStateArgs().VersionConfirmDate = updateState.VersionConfirmDateWithToday();
			updateState.SetDownloadFileInfoWithOSVersion(this.GetStateArgs().TerminalOSVersion, this.GetStateArgs().TerminalMPIVersion);
			updateState.SetDownloadFileInfoWithConfigVersions(this.GetStateArgs().TerminalConfigVersions);
			// Confirm dates are recorded per terminal serial only for parts that need no update,
			// so a pending OS or MPI update keeps its previous confirm date.
			if (!updateState.ExistsOSUpdate())
			{
				updateState.SetLastOSConfirmDateWithTerminalSerial(this.GetStateArgs().TerminalSerial, this.GetStateArgs().VersionConfirmDate);
			}
			if (!updateState.ExistsMPIUpdate())
			{
				updateState.SetLastMPIConfirmDateWithTerminalSerial(this.GetStateArgs().TerminalSerial, this.GetStateArgs().VersionConfirmDate);
			}
			// Config_Updated becomes true only when neither an MPI nor a config update is pending;
			// a pending OS update alone does not block it.
			if (!updateState.ExistsMPIUpdate() && !updateState.ExistsConfigUpdate())
			{
				AppDelegate.Config_Updated = true;
			}
			this.GetStateArgs().UpdateState = updateState;
		}

		/// <summary>
		/// Decrypts the stored BDK index the same way as the config entries and publishes it to
		/// TerminalStatusInfo.BDKIndex.
		/// </summary>
		private void CheckBDKIndex()
		{
			TripleDes tripleDes = new TripleDes();
			string lastBdkIndex = tripleDes.Decryptor(System.Convert.FromBase64String(MPISettingsXML.Value.TermInfo.Last_BDK_Index));
            TerminalStatusInfo.BDKIndex = lastBdkIndex;
			// NeedsRKI is only ever raised here, never cleared. If the P2PE check already set it,
			// it stays true. Otherwise it becomes true when the server's index differs from the
			// stored one, using an ordinal, case-sensitive string comparison.
			if (!this.GetStateArgs().NeedsRKI)
			{
				this.GetStateArgs().NeedsRKI = !AppDelegate.Latest_BDK_Index.Equals(lastBdkIndex);
			}
			base.Result.Continuation = true;
		}

		/// <summary>
		/// Holds the shared cancel status at WAIT while the confirmation dialog is open. OK sets
		/// CANCEL, closes the terminal session and returns to the card-reader info screen. Any
		/// other answer resets the status to NONE and shows the indicator again, with this method
		/// as its cancel action.
		/// </summary>
		private void ConfirmCancel()
		{
			FlowState.CancelStatus = FlowState.FlowStateCancelStatus.WAIT;
			this.CancelTimeout();
			CallBack.CloseIndicator();
			if (ShowMessages.ShowMessage(CoreMessage.GetMessage("MESG025"), CoreMessage.GetMessage("MESG05"), MessageBoxButton.OKCancel) != MessageBoxResult.OK)
			{
				FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;
				CallBack.ShowIndicator(CoreMessage.GetMessage("MESG018"), () => this.ConfirmCancel());
			}
			else
			{
				FlowState.CancelStatus = FlowState.FlowStateCancelStatus.CANCEL;
				base.TorvovanManager.CloseSession();
				CallBack.ConfirmCardReaderInfo();
			}
		}
	}
}
