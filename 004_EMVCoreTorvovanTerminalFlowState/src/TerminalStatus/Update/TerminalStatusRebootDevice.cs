/*
 * Reboots the card reader after an update, records the version-confirm dates for this terminal,
 * and then reconnects. Execute sends a ResetDevice command and waits. An unsolicited reboot notice
 * swaps the timeout, and a disconnect while waiting counts as success in RaiseDisconnect.
 * PerformNextFlow then rebuilds Settings.Default.VersionConfirmDate, a list of entries encrypted
 * with TripleDes, Base64-encoded, each of the form serial,fileType,date. For candidate updates it
 * also stores config versions in MPISettingsXML. Finally it sets UpdateState for reconnecting and
 * queues TerminalStatusConnect.
 */
using System;
using System.Collections.Specialized;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Properties;
using EMVCore.Utility;
using System.Collections.Generic;

namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.Update
{
    public class TerminalStatusRebootDevice : MPIFlowState
    {
        #region Properties
        private TerminalStatusStateArgs LocalArgs { get; set; }
        #endregion

        #region Overridden methods
        #region Command
        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {
            // A reboot notice replaces the running timeout with the disconnect wait, because the
            // disconnect, not a reply, is what ends this state.
            if (MPIUtil.IsDeviceRebooted(response))
            {
                SetTimeout(MPIConstant.MPI_TIMEOUT_WAIT_DISCONNECT);
            }
        }

        public override void RaiseDisconnect()
        {

            // A disconnect counts as the reboot completing only while waiting or after a response;
            // in any other state it is ignored.
            if (State == FlowStateResult.RequestState.WaitResponse || State == FlowStateResult.RequestState.ReceivedResponse)
            {
                CancelTimeout();
                State = FlowStateResult.RequestState.ReceivedResponse;
                TorvovanManager.CloseSession();
                PerformNextFlow();

            }
        }

        public override void Execute()
        {
            // Set before the command is written so that the manager is already in unsolicited mode
            // when the device reacts.
            this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Unsolicited;
            LocalArgs = (TerminalStatusStateArgs)Args;
            CallBack.ShowIndicator(string.Format(CoreMessage.GetMessage("dialog_restart_device"), LocalArgs.UpdateState.DisplayedText), CancelReboot);
            State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.ResetDevice, "1"));
            SetTimeout(MPIConstant.MPI_TIMEOUT_REBOOT_DEVICE);
        }


        #endregion

        #endregion

        #region Methods

        private void PerformNextFlow()
        {
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
            {
                return;
            }
            FlowStateResult continueState = Result;
            var UpdateState = LocalArgs.UpdateState;
            TripleDes tripleDES = new TripleDes();
            var versionConfirmCollection = Settings.Default.VersionConfirmDate;
            // A missing setting is treated as an empty list, which leads to the two fresh entries
            // written further down.
            if (versionConfirmCollection == null)
            {
                versionConfirmCollection = new StringCollection();
            }
            Dictionary<string, Dictionary<string, string>> _dictReadFileValues = new Dictionary<string, Dictionary<string, string>>();
            Dictionary<string, string> _dictReadFileValue = new Dictionary<string, string>();

            Dictionary<string, string> _dictTerminalFileValue = new Dictionary<string, string>();

            // Entries are grouped in their stored order. File types accumulate in
            // _dictTerminalFileValue, and once it holds two distinct types it is filed under the
            // serial of the entry that completed it. For example, A,K1,d1 followed by A,K2,d2
            // gives A→{K1:d1, K2:d2}. A repeated type overwrites and keeps the count at one.
            // Entries whose serial matches this terminal are also copied into _dictReadFileValue.
            foreach (string str in versionConfirmCollection)
            {
                string _strReadFileValue = tripleDES.Decryptor(Convert.FromBase64String(str));
                if (!_strReadFileValue.Equals(string.Empty))
                {
                    string _strTerminalId = _strReadFileValue.Split(',')[0];
                    string _strFileType = _strReadFileValue.Split(',')[1];
                    string _strDate = _strReadFileValue.Split(',')[2];
                    _dictTerminalFileValue[_strFileType] = _strDate;
                    if (_strTerminalId.Equals(LocalArgs.TerminalSerial))
                    {
                        _dictReadFileValue[_strFileType] = _strDate;
                    }
                    if (_dictTerminalFileValue.Count == 2)
                    {
                        _dictReadFileValues[_strTerminalId] = _dictTerminalFileValue;
                        _dictTerminalFileValue = new Dictionary<string, string>();
                    }
                }
            }

            // Every case stamps the OS key with the current VersionConfirmDate, and the MPI and
            // candidate cases also stamp the MPI key. Only the candidate/default case saves config
            // versions and sets ReconfirmConfig to true.
            switch (UpdateState.UpdateFileType)
            {
                case UpdateStateArgs.UpdateStateUpdateFileType.OSUpdate:
                    _dictReadFileValue[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_OS
] = LocalArgs.VersionConfirmDate;
                    UpdateState.ReconfirmConfig = false;
                    break;
                case UpdateStateArgs.UpdateStateUpdateFileType.MPI:
                    _dictReadFileValue[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_OS
] = LocalArgs.VersionConfirmDate;
                    _dictReadFileValue[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_MPI
] = LocalArgs.VersionConfirmDate;
                    UpdateState.ReconfirmConfig = false;
                    break;
                case UpdateStateArgs.UpdateStateUpdateFileType.MPICandidate:
                default:
                    _dictReadFileValue[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_OS
] = LocalArgs.VersionConfirmDate;
                    _dictReadFileValue[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_MPI
] = LocalArgs.VersionConfirmDate;
                    if (UpdateState.ExistsConfigUpdate())
                    {
                        StringCollection _strCollConfigVersion = new StringCollection();
                        foreach (var strConfigName in LocalArgs.LatestConfigVersions.Keys)
                        {
                            // Each config is stored as name,version, encrypted and Base64-encoded,
                            // and the latest overall config version is saved next to them through
                            // MPISettingsXML.Save.
                            string _strConfigVersion = Convert.ToBase64String(tripleDES.Encryptor(strConfigName + "," + LocalArgs.LatestConfigVersions[strConfigName]));
                            _strCollConfigVersion.Add(_strConfigVersion);
                        }
                        MPISettingsXML.Value.TermInfo.Last_Config_Version = Convert.ToBase64String(tripleDES.Encryptor(AppDelegate.Latest_Config_Version));
                        MPISettingsXML.Value.TermInfo.Last_Config_Versions = _strCollConfigVersion;
                        MPISettingsXML.Save();
                    }
                    AppDelegate.Config_Updated = true;
                    UpdateState.ReconfirmConfig = true;
                    break;
            }
            // The list is rebuilt from scratch. If no complete group was read, only two entries
            // are written for this terminal, one for OS and one for MPI, both with the current
            // date whatever the update type. Otherwise every grouped terminal is written back,
            // with this terminal's values taken from _dictReadFileValue. Entries left in an
            // incomplete group are not written.
            versionConfirmCollection.Clear();
            if (_dictReadFileValues.Count == 0)
            {
                versionConfirmCollection.Add(Convert.ToBase64String(tripleDES.Encryptor(LocalArgs.TerminalSerial + "," + MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_OS
 + "," + LocalArgs.VersionConfirmDate)));
                versionConfirmCollection.Add(Convert.ToBase64String(tripleDES.Encryptor(LocalArgs.TerminalSerial + "," + MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_MPI
 + "," + LocalArgs.VersionConfirmDate)));
            }
            else
            {
                if (!_dictReadFileValues.ContainsKey(LocalArgs.TerminalSerial))
                {
                    _dictReadFileValues[LocalArgs.TerminalSerial] = _dictReadFileValue;
                }
                foreach (var strTermId in _dictReadFileValues.Keys)
                {
                    _dictTerminalFileValue = _dictReadFileValues[strTermId];
                    if (strTermId.Equals(LocalArgs.TerminalSerial))
                    {
                        _dictTerminalFileValue = _dictReadFileValue;
                    }

                    foreach (var strFileType in _dictTerminalFileValue.Keys)
                    {
                        versionConfirmCollection.Add(Convert.ToBase64String(tripleDES.Encryptor(strTermId + "," + strFileType + "," + _dictTerminalFileValue[strFileType])));
                    }
                }
            }

            Settings.Default.VersionConfirmDate = versionConfirmCollection;
            Settings.Default.Save();

            // Moves UpdateState on to the next update type. Reconnect is set because
            // RaiseDisconnect closed the session before this step.
            UpdateState.SeekValidUpdateFileType();
            UpdateState.Reconnect = true;

            continueState.NextFlow = new TerminalStatusConnect();
            continueState.NextArgs = Args;
            continueState.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        /// <summary>
        /// Sets WAIT so that PerformNextFlow holds off while the dialog is open. OK cancels the
        /// flow and closes the session; declining restores NONE and shows the reboot indicator
        /// again with this same handler.
        /// </summary>
        private void CancelReboot()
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
                CallBack.ShowIndicator(string.Format(CoreMessage.GetMessage("dialog_restart_device"), LocalArgs.UpdateState.DisplayedText), CancelReboot);
            }
        }
        #endregion

    }
}
