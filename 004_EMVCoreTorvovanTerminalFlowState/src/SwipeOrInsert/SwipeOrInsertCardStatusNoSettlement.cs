/*
 * Runs a card-read cycle for a swipe-or-insert flow. Execute requests card status with command
 * "02" and arms a timeout, and UnSolicitedResponseDidReceive parses each successful reply into a
 * card type. When a chip card or a swipe is accepted, a repeat status request follows; if its
 * reply is four characters long, P2Pe_ServerCheck moves on to the next flow. IC_MS and MS_MS are
 * both accepted without a fallback check, while MS_IC starts a chain of caution dialogs. The
 * messageType field tells ProcessMessageResult which dialog produced the button result it
 * receives.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System;
using System.Collections.Generic;
using System.Windows;

namespace EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert
{
    public class SwipeOrInsertCardStatusNoSettlement : MPIFlowState
    {
        /// <summary>
        /// Names the dialog last shown; ProcessMessageResult switches on it to choose the
        /// follow-up, and AlertFallback and SwipeJIS2 reach its default branch.
        /// </summary>
        public enum MsgTypes : uint
        {
            None,
            AlertFallback,
            InsertMS,
            SwipeJIS2,
            TopMenu
        }

        /// <summary>
        /// Set by Execute from Args; every handler reads TransactionState through it, so it is null
        /// until Execute has run.
        /// </summary>
        public SwipeOrInsertStateArgs OwnArgs { get; set; }

        MsgTypes messageType;
        private MsgTypes GetMessageType()
        {
            return messageType;
        }
        private void SetMessageType(MsgTypes value)
        {
            messageType = value;
        }

        /// <summary>
        /// Set by Execute when the fallback prompt is shown; the next reply clears it and is
        /// dropped if it already reports a card.
        /// </summary>
        bool isReaded;
        private bool GetIsReaded()
        {
            return isReaded;
        }
        private void SetIsReaded(bool value)
        {
            isReaded = value;
        }

        /// <summary>
        /// False means the next reply is parsed as a new card read; true means the reply to the
        /// repeated status command decides whether to move on.
        /// </summary>
        bool isRetryServerCall;
        private bool GetIsRetryServerCall()
        {
            return isRetryServerCall;
        }
        private void SetIsRetryServerCall(bool value)
        {
            isRetryServerCall = value;
        }


        /// <summary>
        /// Holds the masked track 2 from the first '=' onward, or the whole string when it has no
        /// '='.
        /// </summary>
        string _ksn;
        private string GetKSN()
        {
            return _ksn;
        }
        private void SetKSN(string value)
        {
            _ksn = value;
        }



        /// <summary>
        /// The four characters after the first '=', or "=" when that field is empty.
        /// </summary>
        string _expry;
        private string GetExpry()
        {
            return _expry;
        }
        private void SetExpry(string value)
        {
            _expry = value;
        }



        /// <summary>
        /// The three characters after the expiry, or "="; its first character decides between MS_MS
        /// and IC_MS.
        /// </summary>
        string _serviceCode;
        private string GetServiceCode()
        {
            return _serviceCode;
        }
        private void SetServiceCode(string value)
        {
            _serviceCode = value;
        }

        /// <summary>
        /// Takes the button pressed on the dialog named by messageType. It either shows the next
        /// dialog and recurses with that dialog's result, or returns to waiting for a card with a
        /// fresh timeout.
        /// </summary>
        void ProcessMessageResult(MessageBoxResult result)
        {
            CallBack.CloseIndicator();

            // A cancelled state stops the chain before any message type, state or timeout changes.
            if (State == FlowStateResult.RequestState.Cancel)
            {
                return;
            }

            switch (GetMessageType())
            {
                case MsgTypes.InsertMS:
                    // OK on the unusable-card dialog leads to a second dialog whose text depends
                    // on FlowType: Cancel uses ConnectingVOID, and Settlement or any other type
                    // uses ConnectingPROCESS.
                    if (result == MessageBoxResult.OK)    // goto TopMenu
                    {
                        SetMessageType(MsgTypes.TopMenu);

                        string msg = string.Empty;
                        switch (this.OwnArgs.FlowType)
                        {
                            case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Settlement:
                                msg = CoreMessage.GetMessage("ConnectingPROCESS");
                                break;
                            case SwipeOrInsertStateArgs.SwipeOrInsertFlowTypes.Cancel:
                                msg = CoreMessage.GetMessage("ConnectingVOID");
                                break;
                            default:
                                msg = CoreMessage.GetMessage("ConnectingPROCESS");
                                break;
                        }

                        ProcessMessageResult(ShowMessages.ShowMessage(CoreMessage.GetMessage("Caution"), msg, MessageBoxButton.OK, MessageBoxImage.Hand));
                    }
                    else
                    {
                        // Any button other than OK returns to waiting for a card.
                        SetMessageType(MsgTypes.None);
                        this.State = FlowStateResult.RequestState.WaitResponse;
                        SetTimeout(MPIConstant.MPI_TIMEOUT_CHANGE_CARD_STATUS);
                    }
                    break;
                case MsgTypes.TopMenu:
                    // OK here goes back to the unusable-card dialog, so each OK alternates between
                    // InsertMS and TopMenu. Only a different button ends the chain, with an error
                    // result marked Treated and no continuation.
                    if (result == MessageBoxResult.OK)
                    {
                        SetMessageType(MsgTypes.InsertMS);
                        ProcessMessageResult(ShowMessages.ShowMessage(CoreMessage.GetMessage("Caution"), CoreMessage.GetMessage("UnableCard"), MessageBoxButton.OK, MessageBoxImage.Exclamation));
                    }
                    else
                    {
                        FlowStateResult flowResult = this.Result;
                        flowResult.Treated = true;

                        flowResult.NextArgs = this.Args;
                        flowResult.Continuation = false;

                        this.RaiseResultWithLastState(FlowStateResult.RequestState.Error);
                    }
                    break;
                case MsgTypes.None:
                // AlertFallback, SwipeJIS2 and None all resume waiting with a new timeout.
                default:
                    SetMessageType(MsgTypes.None);
                    this.State = FlowStateResult.RequestState.WaitResponse;
                    SetTimeout(MPIConstant.MPI_TIMEOUT_CHANGE_CARD_STATUS);
                    break;
            }
        }

        /// <summary>
        /// Ignores failed replies, leaving any running timeout in place.
        /// </summary>
        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {

            if (response.IsSuccess())
            {
                CancelTimeout();
                if (GetIsRetryServerCall())
                {
                    CallBack.CloseIndicator();
                    var cardStatus = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Card_Status);
                    // A reply without the status tag is treated as an empty status.
                    var status = cardStatus == null || string.IsNullOrEmpty(cardStatus.Data) ? string.Empty : cardStatus.Data;
                    // A four-character status moves on through P2Pe_ServerCheck; anything else,
                    // including the empty string from a missing tag, ends the flow with an error.
                    if (status.Length == 4)
                    {
                        P2Pe_ServerCheck();
                        return;
                    }
                    else
                    {
                        var result = this.Result;
                        result.NextArgs = this.Args;
                        result.Continuation = false;

                        this.RaiseResultWithLastState(FlowStateResult.RequestState.Error);
                        return;
                    }
                }


                var responseObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Response_Data);

                // A reply without response data is treated as no card present.
                TransactionStateArgs.CardTypes cardStatusType = responseObj == null ? TransactionStateArgs.CardTypes.None : ParserCardStatus(responseObj.ConstructedTLVObject);

                // After the fallback prompt, a first reply that reports a card is dropped with the
                // timeout already cancelled; a no-card reply continues to the switch.
                if (GetIsReaded())
                {
                    SetIsReaded(false);
                    if (cardStatusType != TransactionStateArgs.CardTypes.None)
                    {
                        return;
                    }
                }


                // Stored before the switch because P2Pe_ServerCheck reads it to choose the next
                // flow.
                OwnArgs.TransactionState.CardType = cardStatusType;
                SetIsRetryServerCall(false);

                switch (cardStatusType)
                {
                    case TransactionStateArgs.CardTypes.None:
                        {
                            //> Wait Card
                            if (!OwnArgs.TransactionState.IsFallback)
                            {
                                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, "Insert or Swipe Card"));
                                CallBack.SwipeOrInsertNotificationCallback(true);
                            }
                            // The timeout is armed even during fallback, when no prompt is shown,
                            // so the wait for a card continues in both cases.
                            SetTimeout(MPIConstant.MPI_TIMEOUT_CHANGE_CARD_STATUS);
                        }
                        break;
                    case TransactionStateArgs.CardTypes.IC_IC:
                        SetIsRetryServerCall(true);
                        break;
                    case TransactionStateArgs.CardTypes.MS_IC:
                        {
                            // The dialog result goes straight into ProcessMessageResult, which
                            // starts at InsertMS and then either keeps waiting or ends the flow.
                            SetMessageType(MsgTypes.InsertMS);
                            ProcessMessageResult(ShowMessages.ShowMessage(CoreMessage.GetMessage("Caution"), CoreMessage.GetMessage("UnableCard"), MessageBoxButton.OK, MessageBoxImage.Exclamation));
                        }
                        break;
                    case TransactionStateArgs.CardTypes.IC_MS:
                    case TransactionStateArgs.CardTypes.MS_MS:
                        {
                            // Both swipe types are accepted here. eTrack2 is the tagged SRED data
                            // followed by the tagged KSN; for example, 10 plus 12 bytes give 22,
                            // with the KSN copied from index 10.
                            var dataObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.SRED_Data);
                            var ksnObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.SRED_KSN);
                            var data = dataObj == null ? null : dataObj.RawData;
                            var ksn = ksnObj == null ? null : ksnObj.RawData;
                            data = BinaryUtil.SerializeWithTag((uint)TLVTag.SRED_Data, data);
                            ksn = BinaryUtil.SerializeWithTag((uint)TLVTag.SRED_KSN, ksn);

                            var track2 = data;
                            Array.Resize<byte>(ref track2, track2.Length + ksn.Length);
                            ksn.CopyTo(track2, track2.Length - ksn.Length);
                            OwnArgs.TransactionState.eTrack2 = track2;
                            SetIsRetryServerCall(true);
                        }
                        break;
                }

                // Re-sends the status command; its reply is handled by the second-phase check at
                // the top of this method.
                if (GetIsRetryServerCall())
                {
                    CallBack.CloseIndicator();
                    TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.CardStatus, null, null, "02"));    //>  Not End Key Wait
                }

            }
        }

        /// <summary>
        /// MP200 only support 2,4,22.
        /// </summary>
        public override void Execute()
        {
            this.TorvovanManager.receiveResponseType = EMVCore.TorvovanTerminal.TorvovanManager.EAManager.ReceiveResponseType.UnsolicitedOrError;

            // Args must be a SwipeOrInsertStateArgs; any other type throws InvalidCastException
            // here.
            OwnArgs = (SwipeOrInsertStateArgs)this.Args;
            OwnArgs.SendLog = false;

            if (OwnArgs.TransactionState.IsShowFallbackMsg)
            {
                SetIsReaded(true);
                SetMessageType(MsgTypes.AlertFallback);
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, "Insert your chip card"));
                SetTimeout(MPIConstant.MPI_TIMEOUT_CHANGE_CARD_STATUS);

                // With AlertFallback set, ProcessMessageResult takes its default branch: it sets
                // WaitResponse and a timeout, and the lines below set both again.
                ProcessMessageResult(ShowMessages.ShowMessage(CoreMessage.GetMessage("Caution"), CoreMessage.GetMessage("FallbackDisabled"), MessageBoxButton.OK, MessageBoxImage.Exclamation));
            }

            // IsShowFallbackMsg is read before ClearTransaction runs; the status request and
            // timeout below start every run of this state.
            OwnArgs.TransactionState.ClearTransaction();
            this.State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.CardStatus, null, null, "02"));
            SetTimeout(MPIConstant.MPI_TIMEOUT_CHANGE_CARD_STATUS);
        }


        #region Private Methods 


        /// <summary>
        /// Receives the constructed contents of Response_Data; the caller has already turned a
        /// missing Response_Data into None. Example: a first byte of 0x00 with a second byte of
        /// 0x05 reaches the masked track 2 check.
        /// </summary>
        private TransactionStateArgs.CardTypes ParserCardStatus(Dictionary<string, object> tlvObject)
        {
            var cardStatus = MPIUtil.TlvObjectForDictionary(tlvObject, TLVTag.Card_Status);
            var statusData = cardStatus == null ? null : cardStatus.RawData;
            if (statusData == null || statusData.Length == 0)
            {
                return TransactionStateArgs.CardTypes.None;
            }

            var state1 = BinaryUtil.ByteWithBytes(statusData);
            var state2 = BinaryUtil.ByteWithBytes(statusData, 1);
            if (state1 == 0 && state2 == 0)
            {
                return TransactionStateArgs.CardTypes.None;
            }

            // srcType
            if ((state1 & 0x02) == 0x02)
            {
                return TransactionStateArgs.CardTypes.IC_IC;
            }
            //> Retry
            if ((state1 & 0x01) == 0x01)
            {
                return TransactionStateArgs.CardTypes.None;
            }

            if ((state2 & 0x05) == 0x05)
            {
                var track2 = MPIUtil.TlvObjectForDictionary(tlvObject, TLVTag.Masked_Track_2);
                var masked_Track_2 = track2 == null ? null : track2.Data;
                if (string.IsNullOrEmpty(masked_Track_2))
                {

                    // This dialog is shown directly rather than through ProcessMessageResult, and
                    // the reply counts as no card, so the wait continues.
                    SetMessageType(MsgTypes.SwipeJIS2);
                    ShowMessages.ShowMessage(CoreMessage.GetMessage("ReMagCard"), CoreMessage.GetMessage("Caution"), MessageBoxButton.OK, MessageBoxImage.Exclamation);
                    return TransactionStateArgs.CardTypes.None;
                }
                // The call also stores the expiry and service code.
                if (parseCreditCardNumber(masked_Track_2))
                {
                    return TransactionStateArgs.CardTypes.MS_MS;
                }
                else
                {
                    return TransactionStateArgs.CardTypes.IC_MS;
                }
            }
            // Swipe Card
            else
            {
                return TransactionStateArgs.CardTypes.None;
            }
        }


        /// <summary>
        /// Splits the masked track 2 after its first '=' into expiry and service code. For example,
        /// "1234=2512101" gives "2512" and "101", so true, while "1234==201" gives "=" and "201",
        /// so false.
        /// </summary>
        bool parseCreditCardNumber(string masked_Track_2)
        {
            string _m_track2 = masked_Track_2;

            if (_m_track2.StartsWith("%"))
            {
                _m_track2 = _m_track2.Substring(1);
            }

            // With no '=', IndexOf returns -1, so the whole string is stored and Substring(0)
            // leaves it unchanged.
            int track_2_idx = _m_track2.IndexOf('=');
            SetKSN(track_2_idx < 0 ? _m_track2 : _m_track2.Substring(track_2_idx));
            _m_track2 = _m_track2.Substring(track_2_idx + 1);

            if (_m_track2.StartsWith("="))
            {
                SetExpry("=");
            }
            else
            {
                // Substring throws ArgumentOutOfRangeException when fewer than 4 characters
                // remain; the same holds for 3 characters at the service code.
                SetExpry(_m_track2.Substring(0, 4));
            }

            // Skipping by the stored field's length moves past exactly one character when the
            // field was "=".
            _m_track2 = _m_track2.Substring(GetExpry().Length);

            if (_m_track2.StartsWith("="))
            {
                SetServiceCode("=");
            }
            else
            {
                SetServiceCode(_m_track2.Substring(0, 3));
            }

            _m_track2 = _m_track2.Substring(GetServiceCode().Length);

            var srvCodeFirst = GetServiceCode().Substring(0, 1);

            _m_track2 = null;

            // A missing or ';' service code, or one of a chip card ('2' or '6'), gives false,
            // which the caller treats as IC_MS.
            if (srvCodeFirst.Equals("=") || srvCodeFirst.Equals(";") || srvCodeFirst.Equals("2") || srvCodeFirst.Equals("6"))
            {
                return false;
            }
            else
            {
                return true;
            }
        }

        /// <summary>
        /// Chooses the next flow from the stored card type: IC_IC goes to
        /// SwipeOrInsertStartTransaction, IC_MS and MS_MS go to the class named by the
        /// SwipeOrInsertSendAuth parameter, and any other type ends with an error.
        /// </summary>
        void P2Pe_ServerCheck()
        {
            ShowMessages.CloseMessage();

            var navigation = this.Result;

            switch (OwnArgs.TransactionState.CardType)
            {
                case TransactionStateArgs.CardTypes.IC_IC:
                    //> Start Transaction
                    this.State = FlowStateResult.RequestState.ReceivedResponse;
                    navigation.NextFlow = new SwipeOrInsertStartTransaction();
                    navigation.Continuation = true;
                    break;
                case TransactionStateArgs.CardTypes.IC_MS:
                case TransactionStateArgs.CardTypes.MS_MS:
                    {
                        var parameter = this.GetParameter("EMVCore.SwipeOrInsert.SwipeOrInsertSendAuth");
                        this.State = FlowStateResult.RequestState.ReceivedResponse;
                        navigation.NextFlow = AssemblyClass.AssemblyInfo.CreateInstance(parameter);
                        navigation.Continuation = true;
                    }
                    break;
                default:
                    this.State = FlowStateResult.RequestState.Error;
                    navigation.Continuation = false;
                    break;
            }
            // Args is handed on in every branch, including the error one, before the result is
            // raised.
            navigation.NextArgs = this.Args;
            this.RaiseResult();
        }

        #endregion
    }
}
