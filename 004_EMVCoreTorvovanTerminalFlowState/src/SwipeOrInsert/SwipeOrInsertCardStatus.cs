/*
 * Drives the card-read step of a swipe-or-insert flow. Execute asks the terminal for card status
 * with command "02" and arms a timeout, and each successful unsolicited reply then goes through
 * UnSolicitedResponseDidReceive. ParserCardStatus turns the reply's status bytes into a card type
 * and stores it on the shared transaction state; for a swipe it also uses the masked track 2,
 * through parseCreditCardNumber. For a chip card or an accepted swipe, the handler sets
 * isRetryServerCall and sends the status command again. If the text of that next reply is four
 * characters long, P2Pe_ServerCheck picks the next flow from the stored card type; other cases
 * show prompts or messages and keep waiting.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System;
using System.Windows;

namespace EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert
{
    public class SwipeOrInsertCardStatus : MPIFlowState
    {

        /// <summary>
        /// Records which message or follow-up path the last reply led to; it is set next to each
        /// caution message shown by this class.
        /// </summary>
        enum OperationStatusType : uint
        {
            None = 0,
            AlertFallback,
            FallBackSelectFlow,
            FallBackOtherCardSelectFlow,
            OtherCardSelectFlow,
        }

        public SwipeOrInsertCardStatus()
            : base()
        {

        }


        OperationStatusType operationStatus;
        private void SetOperationStatus(OperationStatusType value)
        {
            operationStatus = value;
        }
        private OperationStatusType GetOperationStatus()
        {
            return operationStatus;
        }

        /// <summary>
        /// Execute fills this from Args, and the reply handler and P2Pe_ServerCheck read and update
        /// its TransactionState, so Execute must run before any reply arrives or the handler
        /// dereferences null.
        /// </summary>
        SwipeOrInsertStateArgs ownArgs;
        private void SetOwnArgs(SwipeOrInsertStateArgs value)
        {
            ownArgs = value;
        }

        private SwipeOrInsertStateArgs GetOwnArgs()
        {
            return ownArgs;
        }

        //> 200309
        bool isReaded;
        /// <summary>
        /// Set by Execute when the fallback prompt is shown. The next reply handled clears it, and
        /// that reply is dropped if it already reports a card, so only a no-card reply continues
        /// into the switch.
        /// </summary>
        private void SetIsReaded(bool value)
        {
            isReaded = value;
        }
        private bool GetIsReaded()
        {
            return isReaded;
        }


        /// <summary>
        /// Holds the part of the masked track 2 from the first '=' onward, or the whole string when
        /// it has no '='; set by parseCreditCardNumber.
        /// </summary>
        string _ksn;
        private void SetKSN(string value)
        {
            _ksn = value;
        }
        private string GetKSN()
        {
            return _ksn;
        }


        /// <summary>
        /// The four characters after the first '=', or "=" when that field is empty; copied to
        /// ExpiryDate for recurring transactions.
        /// </summary>
        string _expry;
        private void SetExpry(string value)
        {
            _expry = value;
        }
        private string GetExpry()
        {
            return _expry;
        }

        /// <summary>
        /// The three characters after the expiry, or "="; its first character decides between MS_MS
        /// and IC_MS.
        /// </summary>
        string _serviceCode;
        private void SetServiceCode(string value)
        {
            _serviceCode = value;
        }
        private string GetServiceCode()
        {
            return _serviceCode;
        }

        /// <summary>
        /// Splits replies into two phases: false means the reply is parsed as a new card read, and
        /// true means a card was accepted and the reply to the repeated status command decides
        /// whether to move on.
        /// </summary>
        bool isRetryServerCall;
        private void SetIsRetryServerCall(bool value)
        {
            isRetryServerCall = value;
        }
        private bool GetIsRetryServerCall()
        {
            return isRetryServerCall;
        }

        /// <summary>
        /// Handles only successful replies; a failed one is ignored and leaves any running timeout
        /// in place.
        /// </summary>
        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {

            if (response.IsSuccess())
            {
                // Stops the status timeout before any branch; the branches that keep waiting arm
                // it again.
                CancelTimeout();

                if (GetIsRetryServerCall())
                {
                    // In the second phase the length of the Card_Status text decides, not the
                    // parsed type. Length 4 moves on through P2Pe_ServerCheck; anything else,
                    // including a missing tag, ends the flow with an error and no continuation.
                    var cardStatus = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Card_Status);
                    var status = cardStatus == null ? null : cardStatus.Data;
                    if (status != null && status.Length == 4)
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
                TransactionStateArgs.CardTypes cardStatusType = ParserCardStatus(responseObj);

                // After the fallback prompt from Execute, the first reply is consumed here. A
                // reply reporting a card is dropped with no timeout re-armed, while a no-card
                // reply falls through to the None case.
                if (GetIsReaded())
                {
                    SetIsReaded(false);
                    if (cardStatusType != TransactionStateArgs.CardTypes.None)
                    {
                        return;
                    }
                }

                // Stored before the switch because P2Pe_ServerCheck later reads this value to
                // choose the next flow.
                ownArgs.TransactionState.CardType = cardStatusType;

                // Cleared so that only the IC_IC, fallback IC_MS and MS_MS branches, which set it
                // again, trigger the repeat status command after the switch.
                SetIsRetryServerCall(false);
                switch (cardStatusType)
                {
                    case TransactionStateArgs.CardTypes.None:
                        {
                            //> Wait Card
                            if (!ownArgs.TransactionState.IsFallback)
                            {
                                // With no card and no fallback in progress, prompts on the
                                // terminal and the host and then waits again; during fallback
                                // nothing is shown and no timeout is armed here.
                                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, "Insert or Swipe Card"));
                                CallBack.SwipeOrInsertNotificationCallback(true);
                                SetTimeout(MPIConstant.MPI_TIMEOUT_CHANGE_CARD_STATUS);
                            }
                        }
                        break;
                    // A chip read copies no data here; the repeat status reply must confirm it
                    // before StartTransaction is chosen.
                    case TransactionStateArgs.CardTypes.IC_IC:
                        SetIsRetryServerCall(true);
                        break;
                    case TransactionStateArgs.CardTypes.IC_MS:
                        {
                            // This swipe is accepted only while fallback is on; the SRED data and
                            // SRED KSN values are then packed into eTrack2 in the same way as for
                            // MS_MS.
                            if (ownArgs.TransactionState.IsFallback)
                            {
                                var dataObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.SRED_Data);
                                var ksnObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.SRED_KSN);
                                var data = dataObj == null ? null : dataObj.RawData;
                                var ksn = ksnObj == null ? null : ksnObj.RawData;
                                // Each value is re-wrapped with its own tag, so eTrack2 holds two
                                // tagged items back to back; a missing tag passes null into
                                // SerializeWithTag.
                                data = BinaryUtil.SerializeWithTag((uint)TLVTag.SRED_Data, data);
                                ksn = BinaryUtil.SerializeWithTag((uint)TLVTag.SRED_KSN, ksn);

                                var track2 = data;
                                // Array.Resize copies into a new array, so track2 and data are no
                                // longer the same array after this line.
                                Array.Resize<byte>(ref track2, track2.Length + ksn.Length);
                                ksn.CopyTo(track2, track2.Length - ksn.Length);
                                ownArgs.TransactionState.eTrack2 = track2;

                                // 20160322 new expiry date for recurring
                                if (ownArgs.TransactionState.IsRecurring)
                                {
                                    // Takes the expiry that parseCreditCardNumber stored while
                                    // ParserCardStatus handled this same reply.
                                    ownArgs.TransactionState.ExpiryDate = GetExpry();
                                }
                                SetIsRetryServerCall(true);
                            }
                            else    //< Not Fallback ,MP200 Not Support
                            {
                                // Without fallback the swipe is refused: a message is shown, and
                                // neither a timeout nor a repeat command follows.
                                SetOperationStatus(OperationStatusType.FallBackOtherCardSelectFlow);
                                ShowMessages.ShowMessage(CoreMessage.GetMessage("CardRejected"), CoreMessage.GetMessage("Caution"), MessageBoxButton.OK, MessageBoxImage.Exclamation);
                            }
                        }
                        break;
                    case TransactionStateArgs.CardTypes.MS_IC:
                        {
                            //> Surpport Fallback
                            if (ownArgs.TransactionState.CanFallback)
                            {
                                // Switches the transaction into fallback and sets its input mode
                                // value, then asks for the chip card and waits; later IC_MS
                                // replies take the fallback branch.
                                ownArgs.TransactionState.IsFallback = true;
                                ownArgs.TransactionState.CardInputMode = "1492804364";

                                SetOperationStatus(OperationStatusType.AlertFallback);

                                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, "Insert your chip card"));
                                SetTimeout(MPIConstant.MPI_TIMEOUT_CHANGE_CARD_STATUS);
                                ShowMessages.ShowMessage(CoreMessage.GetMessage("FallbackDisabled"), CoreMessage.GetMessage("Caution"), MessageBoxButton.OK, MessageBoxImage.Exclamation);
                            }
                            else
                            {
                                // When fallback is not allowed, the card is reported unusable and
                                // no timeout is armed.
                                SetOperationStatus(OperationStatusType.FallBackSelectFlow);
                                ShowMessages.ShowMessage(CoreMessage.GetMessage("UnableCard"), CoreMessage.GetMessage("Caution"));
                            }
                        }
                        break;
                    case TransactionStateArgs.CardTypes.MS_MS:
                        {
                            var dataObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.SRED_Data);
                            var ksnObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.SRED_KSN);
                            var data = dataObj == null ? null : dataObj.RawData;
                            var ksn = ksnObj == null ? null : ksnObj.RawData;
                            data = BinaryUtil.SerializeWithTag((uint)TLVTag.SRED_Data, data);
                            ksn = BinaryUtil.SerializeWithTag((uint)TLVTag.SRED_KSN, ksn);

                            // Builds eTrack2 as the tagged SRED data followed by the tagged KSN.
                            // For example, 10 bytes of tagged data and 12 of tagged KSN give a
                            // 22-byte array, with the KSN copied from index 10.
                            var track2 = data;
                            Array.Resize<byte>(ref track2, track2.Length + ksn.Length);
                            ksn.CopyTo(track2, track2.Length - ksn.Length);
                            ownArgs.TransactionState.eTrack2 = track2;
                            // Arms a timeout for the repeat status reply; the IC_IC and fallback
                            // IC_MS paths send the same command without arming one.
                            SetTimeout(MPIConstant.MPI_TIMEOUT_CHANGE_CARD_STATUS);

                            // 20160322 new expiry date for recurring
                            if (ownArgs.TransactionState.IsRecurring)
                            {
                                ownArgs.TransactionState.ExpiryDate = GetExpry();
                            }
                            SetIsRetryServerCall(true);
                        }
                        break;
                }

                // Sends the same card status command as Execute; its reply enters the second phase
                // at the top of this method.
                if (GetIsRetryServerCall())
                {
                    CallBack.CloseIndicator();
                    TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.CardStatus, null, null, "02"));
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
            ownArgs = (SwipeOrInsertStateArgs)this.Args;
            ownArgs.SendLog = false;

            // When IsShowFallbackMsg is set, the chip-card prompt is shown first and isReaded is
            // set, so the first reply that still reports a card is dropped.
            if (ownArgs.TransactionState.IsShowFallbackMsg)
            {
                SetIsReaded(true);
                SetOperationStatus(OperationStatusType.AlertFallback);

                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, "Insert your chip card"));
                SetTimeout(MPIConstant.MPI_TIMEOUT_CHANGE_CARD_STATUS);
                ShowMessages.ShowMessage(CoreMessage.GetMessage("FallbackDisabled"), CoreMessage.GetMessage("Caution"), MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }

            // IsShowFallbackMsg is read before ClearTransaction runs; the status request and
            // timeout below start every run of this state.
            ownArgs.TransactionState.ClearTransaction();
            this.State = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.CardStatus, null, null, "02"));
            SetTimeout(MPIConstant.MPI_TIMEOUT_CHANGE_CARD_STATUS);
        }

        /// <summary>
        /// Declared with new rather than override, so a call through an MPIFlowState reference runs
        /// the base method directly; this method only forwards to it.
        /// </summary>
        public new void RaiseTimeout()
        {
            base.RaiseTimeout();
        }


        #region Private Methods

        /// <summary>
        /// Maps the Card_Status bytes inside the reply's constructed data to a card type, and has
        /// side effects: when track 2 is missing it sets the operation status and shows a message.
        /// </summary>
        private TransactionStateArgs.CardTypes ParserCardStatus(TLVObject tlvObject)
        {
            if (tlvObject == null)
            {
                return TransactionStateArgs.CardTypes.None;
            }

            var cardStatus = MPIUtil.TlvObjectForDictionary(tlvObject.ConstructedTLVObject, TLVTag.Card_Status);
            var statusData = cardStatus == null ? null : cardStatus.RawData;
            if (statusData == null || statusData.Length == 0)
            {
                return TransactionStateArgs.CardTypes.None;
            }

            // state1 is read from the start of the raw status bytes and state2 from offset 1.
            var state1 = BinaryUtil.ByteWithBytes(statusData);
            var state2 = BinaryUtil.ByteWithBytes(statusData, 1);
            if (state1 == 0 && state2 == 0)
            {
                return TransactionStateArgs.CardTypes.None;
            }

            // The tests run in a fixed order. A first byte of 0x03 gives IC_IC because bit 0x02 is
            // tested before bit 0x01.
            if ((state1 & 0x02) == 0x02)
            {
                return TransactionStateArgs.CardTypes.IC_IC;
            }
            //> Retry
            if ((state1 & 0x01) == 0x01)
            {
                return TransactionStateArgs.CardTypes.None;
            }

            // srcType
            if ((state2 & 0x05) == 0x05)
            {
                var track2 = MPIUtil.TlvObjectForDictionary(tlvObject.ConstructedTLVObject, TLVTag.Masked_Track_2);
                var masked_Track_2 = track2 == null ? null : track2.Data;
                // A swipe with no masked track 2 asks for the card again and counts as no card, so
                // the caller keeps waiting.
                if (string.IsNullOrEmpty(masked_Track_2))
                {
                    SetOperationStatus(OperationStatusType.OtherCardSelectFlow);
                    //> 200309
                    ShowMessages.ShowMessage(CoreMessage.GetMessage("ReMagCard"), CoreMessage.GetMessage("Caution"), MessageBoxButton.OK, MessageBoxImage.Exclamation);
                    return TransactionStateArgs.CardTypes.None;
                }
                // Besides choosing the type, this call stores the expiry and service code that the
                // caller reads later.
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
        /// Returns false when the service code is missing or starts with ';', '2' or '6'. Because the type is
        /// chosen from this result, the caller treats false as a chip card read on its stripe
        /// (IC_MS).
        /// </summary>
        bool parseCreditCardNumber(string masked_Track_2)
        {
            string _m_track2 = masked_Track_2;

            if (_m_track2.StartsWith("%"))
            {
                _m_track2 = _m_track2.Substring(1);
            }

            // With no '=', IndexOf returns -1, so the whole string is stored and Substring(0)
            // leaves it unchanged. Example: "1234=2512201" gives expiry "2512", service code "201"
            // and first character '2', so the result is false.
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
        /// Chooses the next flow from the card type stored by the reply handler. IC_IC goes to
        /// SwipeOrInsertStartTransaction, IC_MS and MS_MS go to the class named by the
        /// SwipeOrInsertSendAuth parameter, and any other type ends with an error; Args is passed
        /// on in every case.
        /// </summary>
        void P2Pe_ServerCheck()
        {
            // Closes any caution message still open before the result is raised.
            ShowMessages.CloseMessage();

            var result = this.Result;

            switch (ownArgs.TransactionState.CardType)
            {
                case TransactionStateArgs.CardTypes.IC_IC:
                    //> Start Transaction
                    this.State = FlowStateResult.RequestState.ReceivedResponse;
                    result.NextFlow = new SwipeOrInsertStartTransaction();
                    result.Continuation = true;
                    break;
                case TransactionStateArgs.CardTypes.IC_MS:
                case TransactionStateArgs.CardTypes.MS_MS:
                    this.State = FlowStateResult.RequestState.ReceivedResponse;
                    var parameter = this.GetParameter("EMVCore.SwipeOrInsert.SwipeOrInsertSendAuth");
                    result.NextFlow = AssemblyClass.AssemblyInfo.CreateInstance(parameter);
                    result.Continuation = true;
                    break;
                default:
                    this.State = FlowStateResult.RequestState.Error;
                    result.Continuation = false;
                    break;
            }

            result.NextArgs = this.Args;
            this.RaiseResult();

        }


        #endregion
    }
}
