/*
 * Reboots the terminal and, on the update path, records version-confirmation entries before
 * reconnecting. Execute sends ResetDevice with "1" in unsolicited mode. For a system time sync it
 * continues at once; otherwise it shows a cancellable indicator and waits. A reboot notice arms a
 * disconnect timeout, and the disconnect closes the session and calls HandleResult. HandleResult
 * goes to PreSettlementCheckRequiredVersion for a time sync. Otherwise it rewrites the encrypted
 * VersionConfirmDate setting, advances the update state and routes to PreSettlementConnect.
 */
using System;
using System.Collections.Generic;
using System.Collections.Specialized;

using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System.Windows;
using EMVCore.Common;
using EMVCore.Utility;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementRebootDevice : MPIFlowState
    {
        private PreSettlementStateArgs _args;

        public PreSettlementRebootDevice()
        {

        }

        #region Properties
        private PreSettlementStateArgs Args
        {
            get { return _args; }
            set { _args = value; }
        }
        #endregion

        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {
            // A reboot notice does not finish the state; it only swaps in the disconnect timeout,
            // and RaiseDisconnect completes the state.
            if (MPIUtil.IsDeviceRebooted(response))
            {
                SetTimeout(MPIConstant.MPI_TIMEOUT_WAIT_DISCONNECT);
            }
        }

        public override void RaiseDisconnect()
        {
            // Only a disconnect that comes while the state is waiting on or has received a
            // response completes the state; other disconnects are ignored.
            if (State == FlowStateResult.RequestState.WaitResponse || State == FlowStateResult.RequestState.ReceivedResponse)
            {
                CancelTimeout();
                State = FlowStateResult.RequestState.ReceivedResponse;
                this.TorvovanManager.CloseSession();
                HandleResult();
            }
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Unsolicited;

            Args = (PreSettlementStateArgs)base.Args;

            State = FlowStateResult.RequestState.WaitResponse;

            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.ResetDevice, "1"));

            // In a time sync, HandleResult runs straight after the write, without waiting for the
            // reboot notice or the disconnect.
            if (Args.IsSyncOfSystime)
            {
                HandleResult();
            }
            else
            {
                CallBack.ShowIndicator(String.Format(CoreMessage.GetMessage(CoreMessage.Indicator_MPI_UPDATING), Args.UpdateState.DisplayedText), new CallBack.CallCancelProcessingDelegate(HandleCancel));
                SetTimeout(MPIConstant.MPI_TIMEOUT_REBOOT_DEVICE);
            }

        }

        private void HandleResult()
        {
            if (CancelStatus == FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }

            if (CancelStatus == FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            FlowStateResult result = Result;

            if (Args.IsSyncOfSystime)
            {
                // SyncOfSystime is set false before moving on to the version check.
                Args.SyncOfSystime = false;
                result.NextFlow = new PreSettlementCheckRequiredVersion();
            }
            else
            {
                UpdateStateArgs updateState = Args.UpdateState;

                TripleDes tripleDes = new TripleDes();

                // Each stored entry is Base64 text of a TripleDes-encrypted "terminal,target,date"
                // string. A missing setting is treated as an empty collection.
                StringCollection versionConfirmCollection = Properties.Settings.Default.VersionConfirmDate;
                if (versionConfirmCollection == null)
                    versionConfirmCollection = new StringCollection();

                Dictionary<string, Dictionary<string, string>> originalVCDates = new Dictionary<string, Dictionary<string, string>>();

                Dictionary<string, string> versionDict = new Dictionary<string, string>();

                Dictionary<string, string> currentVersionDict = new Dictionary<string, string>();

                /* Parsing */
                foreach (string encVersionConfirmData in versionConfirmCollection)
                {
                    string decVersionData = tripleDes.Decryptor(Convert.FromBase64String(encVersionConfirmData));

                    // An entry that decrypts to an empty string is skipped; a non-empty entry must
                    // have at least three comma-separated parts or the indexing throws.
                    if (!decVersionData.Equals(string.Empty))
                    {
                        string terminalID = decVersionData.Split(',')[0];
                        string targetID = decVersionData.Split(',')[1];
                        string versionConfirmDate = decVersionData.Split(',')[2];
                        versionDict[targetID] = versionConfirmDate;

                        if (terminalID.Equals(Args.TransactionState.TerminalSerial))
                        {
                            currentVersionDict[targetID] = versionConfirmDate;
                        }

                        if (versionDict.Count == 2)
                        {
                            originalVCDates[terminalID] = versionDict;
                            versionDict = new Dictionary<string, string>();
                        }
                    }
                }

                // Each update type stamps the current terminal's targets with
                // Args.VersionConfirmDate. OSUpdate sets only the OS target; MPI and the
                // candidate/default branch set both. ReconfirmConfig is false for the first two
                // types and true for the last.
                switch (updateState.UpdateFileType)
                {
                    case UpdateStateArgs.UpdateStateUpdateFileType.OSUpdate:
                        currentVersionDict[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_OS] = Args.VersionConfirmDate;
                        updateState.ReconfirmConfig = false;
                        break;

                    case UpdateStateArgs.UpdateStateUpdateFileType.MPI:
                        currentVersionDict[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_OS] = Args.VersionConfirmDate;
                        currentVersionDict[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_MPI] = Args.VersionConfirmDate;
                        updateState.ReconfirmConfig = false;
                        break;
                    case UpdateStateArgs.UpdateStateUpdateFileType.MPICandidate:
                    default:
                        currentVersionDict[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_OS] = Args.VersionConfirmDate;
                        currentVersionDict[MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_MPI] = Args.VersionConfirmDate;

                        // When a config update exists, each latest config version is saved as an
                        // encrypted "key,version" entry in MPISettingsXML, next to the encrypted
                        // latest config version.
                        if (updateState.ExistsConfigUpdate())
                        {
                            StringCollection collection = new StringCollection();
                            foreach (string key in Args.LatestConfigVersions.Keys)
                            {
                                string versionData = Convert.ToBase64String(tripleDes.Encryptor(key + "," + Args.LatestConfigVersions[key]));
                                collection.Add(versionData);
                            }

                            MPISettingsXML.Value.TermInfo.Last_Config_Version = Convert.ToBase64String(tripleDes.Encryptor(AppDelegate.Latest_Config_Version));
                            MPISettingsXML.Value.TermInfo.Last_Config_Versions = collection;
                            MPISettingsXML.Save();
                        }

                        AppDelegate.Config_Updated = true;
                        updateState.ReconfirmConfig = true;
                        break;

                }

                // The collection is emptied and rebuilt from the parsed data, so every entry is
                // rewritten rather than appended.
                versionConfirmCollection.Clear();

                // If no complete pair was parsed, two entries for the current serial are written,
                // OS and MPI, both with Args.VersionConfirmDate, whatever the update type.
                if (originalVCDates.Count == 0)
                {
                    versionConfirmCollection.Add(Convert.ToBase64String(tripleDes.Encryptor(Args.TransactionState.TerminalSerial + "," + MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_OS + "," + Args.VersionConfirmDate)));
                    versionConfirmCollection.Add(Convert.ToBase64String(tripleDes.Encryptor(Args.TransactionState.TerminalSerial + "," + MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_MPI + "," + Args.VersionConfirmDate)));
                }
                else
                {
                    // Other terminals are written back as parsed. The current serial is written
                    // from currentVersionDict whether or not it was already present.
                    if (!originalVCDates.ContainsKey(Args.TransactionState.TerminalSerial))
                    {
                        originalVCDates[Args.TransactionState.TerminalSerial] = currentVersionDict;
                    }
                    foreach (string terminalID in originalVCDates.Keys)
                    {
                        versionDict = originalVCDates[terminalID];


                        if (terminalID.Equals(Args.TransactionState.TerminalSerial))
                        {
                            versionDict = currentVersionDict;
                        }

                        foreach (string targetID in versionDict.Keys)
                        {
                            versionConfirmCollection.Add(Convert.ToBase64String(tripleDes.Encryptor(terminalID + "," + targetID + "," + versionDict[targetID])));
                        }
                    }
                }

                // The settings are saved before routing on, so the rewritten entries persist
                // across the reconnect.
                Properties.Settings.Default.VersionConfirmDate = versionConfirmCollection;
                Properties.Settings.Default.Save();


                updateState.SeekValidUpdateFileType();

                // The update state is advanced first, then Reconnect is set and
                // PreSettlementConnect is chosen with the same Args.
                updateState.Reconnect = true;
                result.NextFlow = new PreSettlementConnect();
            }
            result.NextArgs = Args;
            result.Continuation = true;

            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        private void HandleCancel()
        {
            // Answering OK sets CANCEL, closes the session and returns to the terminal screen.
            // Declining restores NONE and shows the updating indicator again, except in a time
            // sync, where no indicator was shown.
            FlowState.CancelStatus = FlowStateCancelStatus.WAIT;
            CancelTimeout();

            CallBack.CloseIndicator();
            if (ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.Indicator_Cancel_Question),
                                                                CoreMessage.GetMessage(CoreMessage.Indicator_Cancel_No),
                                                                MessageBoxButton.OKCancel) == MessageBoxResult.OK)
            {
                FlowState.CancelStatus = FlowStateCancelStatus.CANCEL;
                this.TorvovanManager.CloseSession();
                CallBack.BackToTerminal();
            }
            else
            {
                FlowState.CancelStatus = FlowStateCancelStatus.NONE;

                if (!Args.IsSyncOfSystime)
                {
                    CallBack.ShowIndicator(String.Format(CoreMessage.GetMessage(CoreMessage.Indicator_MPI_UPDATING), Args.UpdateState.DisplayedText), new CallBack.CallCancelProcessingDelegate(HandleCancel));
                }

            }
        }
    }
}
