/*
 * Drives the PIN-entry stage of a card transaction on the terminal. Execute sends a
 * ContinueTransaction command that carries selected application data, and the class then reacts to
 * two kinds of reply. Unsolicited messages report PIN-entry progress, power-off or errors. The
 * solicited reply carries the first Generate AC outcome and chooses between approval, online
 * authorisation and decline handling. Each message shown to the user is closed into
 * DidCloseMessageGonext, which reads the shared _msgType to decide whether to restart the PIN
 * timeout, repeat a confirmation, or raise a result that names the next flow. The
 * InputPINStateArgs stored in Execute is read and written by every handler through its
 * TransactionState and AfterType.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.Others.Utility;
using System.Threading.Tasks;
using EMVCore.AssemblyClass;

namespace EMVCore.TorvovanTerminal.FlowState.InputPIN
{
    /// <summary>
    /// 1.nhận vào InputPINStateArgs.
    /// 2.set chờ PIN, request PIN.
    /// </summary>
    public class InputPINInput : MPIFlowState
    {
        /// <summary>
        /// Records which message or prompt is on screen. DidCloseMessageGonext switches on this
        /// value when the message closes, so the value set before a message is shown decides what
        /// its buttons do. SuccessPIN has no case there, so closing after it only returns the state
        /// to WaitResponse.
        /// </summary>
        public enum MsgTypes : uint
        {
            None,
            TopMenu,
            UnavailableCard,
            ExpiredCard,
            RemovingCard,
            PoweringOff,
            RequestPIN,
            SuccessPIN,
            FailedPIN,
            LimitPIN,
            TimeoutPIN,
        }

        /// <summary>
        /// Set only in Execute, from Args. All handlers read TransactionState and write AfterType
        /// through it.
        /// </summary>
        private InputPINStateArgs _inputPINArgs;

        /// <summary>
        /// Type of the message shown most recently; DidCloseMessageGonext reads it to choose its
        /// action.
        /// </summary>
        private MsgTypes _msgType = MsgTypes.None;

        /// <summary>
        /// Holds the decline message type (UnavailableCard or ExpiredCard) while the TopMenu
        /// confirmation is shown. Pressing Cancel on that confirmation uses it to restore and
        /// reshow the original message.
        /// </summary>
        private MsgTypes _actionMsgType = MsgTypes.None;

        /// <summary>
        /// Stays true until the first successful PIN-entry status has been processed. After that, a
        /// status of 0x01 is handled as a retry after a wrong PIN and shows the invalid-PIN message
        /// instead of the first prompt.
        /// </summary>
        private bool _isFirstInputPin = true;

        private void SetInputPINStateArgs(InputPINStateArgs args)
        {
            _inputPINArgs = args;
        }

        private InputPINStateArgs GetInputPINStateArgs()
        {
            return _inputPINArgs;
        }

        private void SetMsgType(MsgTypes msgType)
        {
            _msgType = msgType;
        }

        private MsgTypes GetMsgType()
        {
            return _msgType;
        }

        private void SetActionMsgType(MsgTypes actionMsgType)
        {
            _actionMsgType = actionMsgType;
        }

        private MsgTypes GetActionMsgType()
        {
            return _actionMsgType;
        }

        /// <summary>
        /// Set to true on each PIN prompt. Cleared on failed solicited replies, power-off, unknown
        /// unsolicited status, timeout cancel and No PIN Entered.
        /// </summary>
        private bool _waitsInputPIN = false;
        public bool WaitsInputPIN
        {
            get { return _waitsInputPIN; }
            set
            {
                _waitsInputPIN = value;
            }
        }

        public InputPINInput()
        {

        }

        /// <summary>
        /// Runs after any message closes. buttonType is the button pressed, or a value passed in
        /// directly, and the current _msgType picks the action. Cases that raise a result return
        /// early; the rest fall through and put the state back to WaitResponse. Example: an
        /// expired-card message offers OK and Cancel. Cancel leads to the TopMenu confirmation,
        /// Cancel there reshows the expired-card message, and OK then continues into the save-log
        /// flow with AfterType PreSettlement.
        /// </summary>
        void DidCloseMessageGonext(System.Windows.MessageBoxResult buttonType)
        {
            // Once the state is Cancel, a message closing later raises nothing.
            if (State == FlowStateResult.RequestState.Cancel)
                return;
            switch (GetMsgType())
            {
                case MsgTypes.UnavailableCard:
                case MsgTypes.ExpiredCard:
                    // Remembers which decline message this was before _msgType changes to TopMenu.
                    SetActionMsgType(GetMsgType());
                    if (buttonType == System.Windows.MessageBoxResult.Cancel)
                    {
                        SetMsgType(MsgTypes.TopMenu);
                        // The confirmation's button result comes back into this method with
                        // _msgType now set to TopMenu.
                        DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.TXT_HAS_TO_BE_AN_ONLINE_AUTOMATIC_AUTHORISATION), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE), System.Windows.MessageBoxButton.OKCancel, System.Windows.MessageBoxImage.Exclamation));
                        return;
                    }

                    // OK on the decline message sets AfterType to PreSettlement and continues into
                    // the flow created from APP_ASSEMBLY_INPUTPIN_SAVELOG, passing the same Args
                    // along.
                    GetInputPINStateArgs().AfterType = InputPINStateArgs.InputPINAfterType.PreSettlement;
                    var preSettlementResult = Result;
                    AssemblyParameters preasmParam = APP_ASSEMBLY_INPUTPIN_SAVELOG.CreateParameters(this);
                    preSettlementResult.NextFlow = AssemblyInfo.CreateInstance(preasmParam);
                    preSettlementResult.NextArgs = Args;
                    preSettlementResult.Continuation = true;
                    RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
                    return;
                case MsgTypes.TopMenu:
                    // Cancel on the confirmation restores the decline message kept in
                    // _actionMsgType and shows it again. Each reshow calls back into this method,
                    // so the user can move between the two messages any number of times.
                    if (buttonType == System.Windows.MessageBoxResult.Cancel)
                    {
                        SetMsgType(GetActionMsgType());
                        switch (GetActionMsgType())
                        {
                            case MsgTypes.UnavailableCard:
                                DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.TXT_PIN_VERIFICATION_FAILED), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE), System.Windows.MessageBoxButton.OKCancel, System.Windows.MessageBoxImage.Exclamation));
                                break;
                            case MsgTypes.ExpiredCard:
                                DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.TXT_EXPIRED_CARD), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE), System.Windows.MessageBoxButton.OKCancel, System.Windows.MessageBoxImage.Hand));
                                break;
                        }
                        return;
                    }

                    // OK on the confirmation takes the same save-log route, but with AfterType
                    // TopMenu.
                    GetInputPINStateArgs().AfterType = InputPINStateArgs.InputPINAfterType.TopMenu;
                    var fallBackResult = Result;
                    AssemblyParameters fallBackasmParam = APP_ASSEMBLY_INPUTPIN_SAVELOG.CreateParameters(this);
                    fallBackResult.NextFlow = AssemblyInfo.CreateInstance(fallBackasmParam);
                    fallBackResult.NextArgs = Args;
                    fallBackResult.Continuation = true;
                    RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
                    return;
                case MsgTypes.RemovingCard:
                case MsgTypes.PoweringOff:
                case MsgTypes.LimitPIN:
                    // These cases all stop the transaction. They hand over to
                    // InputPINAbortTransaction with AfterType TopMenu, mark the result Treated and
                    // report Error.
                    GetInputPINStateArgs().AfterType = InputPINStateArgs.InputPINAfterType.TopMenu;
                    var abortResult = Result;
                    abortResult.NextFlow = new InputPINAbortTransaction();
                    abortResult.NextArgs = Args;
                    abortResult.Treated = true;
                    abortResult.Continuation = true;
                    RaiseResultWithLastState(FlowStateResult.RequestState.Error);
                    return;
                case MsgTypes.RequestPIN:
                case MsgTypes.FailedPIN:
                    { //timeout再開
                        // The PIN prompt or invalid-PIN message closed while the terminal still
                        // waits for a PIN, so the enter-PIN timeout starts again.
                        SetTimeout(MPIConstant.MPI_TIMEOUT_ENTER_PIN);
                    }
                    break;
                case MsgTypes.TimeoutPIN:
                    // Cancel on a PIN timeout ends the transaction: the session is closed and the
                    // result is marked Treated and reported as Error, with no NextFlow set here.
                    // Any other button restarts the enter-PIN timeout.
                    if (buttonType == System.Windows.MessageBoxResult.Cancel)
                    {
                        WaitsInputPIN = false;
                        TorvovanManager.CloseSession();
                        var timeoutResult = Result;
                        timeoutResult.NextArgs = Args;
                        timeoutResult.Treated = true;
                        RaiseResultWithLastState(FlowStateResult.RequestState.Error);
                        return;
                    }
                    else
                        SetTimeout(MPIConstant.MPI_TIMEOUT_ENTER_PIN);
                    break;
                case MsgTypes.None:
                    break;
            }
            // Reached by every case that breaks instead of returning, including None and
            // SuccessPIN, so the state waits for the next terminal reply.
            State = FlowStateResult.RequestState.WaitResponse;
        }
        /// <summary>未終了の動作への返答</summary>
        /// <param name="response">T:返答予定のレスポンス</param>
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            if (response.IsSuccess())
            {
                // A successful reply with no TLV entries is ignored, and the state keeps waiting.
                if (response.Tlv.Count == 0)
                    return;

                //auth_code
                TransactionStateArgs transactionState = GetInputPINStateArgs().TransactionState;
                // The key of the first TLV entry, a hex string, is read as one byte. That byte is
                // stored as the first AC tag together with the whole body, and the same byte
                // chooses the outcome below.
                byte tag = BinaryUtil.ByteWithHexString(response.Tlv.First().Key);
                transactionState.FirstACTag = tag;
                transactionState.FirstAC = response.Body;
                // For recurring transactions, the expiry date is also taken from the masked Track
                // 2 in this reply.
                if (GetInputPINStateArgs().TransactionState.IsRecurring)
                {
                    SolicitedGetExpiryDateWithResponseData(response);
                }

                // The byte becomes a TLVTag value. Any value other than approved, online required
                // or declined ends with the RemovingCard abort.
                TLVTag condition = (TLVTag)Enum.ToObject(typeof(TLVTag), Convert.ToUInt32(tag));
                switch (condition)
                {
                    case TLVTag.Transaction_Approved:
                        TransactionApproveSuccess(response);
                        break;
                    case TLVTag.Online_Authorisation_Required:
                        TransactionOnlineSuccess(response);
                        break;
                    case TLVTag.Transaction_Declined:
                        TransactionDeclininedSuccess(response);
                        break;
                    default:
                        SetMsgType(MsgTypes.RemovingCard);
                        DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.ERR_MSG_2_4), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE)));
                        break;
                }
            }
            else
            {
                // Any non-success reply stops PIN waiting. Both status-word branches show the same
                // message and end in the RemovingCard abort.
                WaitsInputPIN = false;
                uint sw = BinaryUtil.IntWithHexString(response.Sw);
                if (sw == 0x9f41)//sw1=9f, sw2=41
                {
                    SetMsgType(MsgTypes.RemovingCard);
                    DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.ERR_MSG_2_4), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE)));
                }
                else
                {
                    SetMsgType(MsgTypes.RemovingCard);
                    DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.ERR_MSG_2_4), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE)));
                }
            }
        }

        /// <summary>Execということは今のステートの始まり</summary>
        public override void Execute()
        {
            // The receive type is reset before the command goes out. The args are then stored, and
            // any first Generate AC result kept from earlier is cleared, so
            // SolicitedResponseDidReceive stores a fresh one.
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;//コマンド送信前に受信開始チェック
            SetInputPINStateArgs((InputPINStateArgs)Args);
            GetInputPINStateArgs().TransactionState.ClearFirstGenerateAC();
            WriteDataandProgressPowerSaving();
        }

        /// <summary>
        /// Closes the indicator and passes Cancel with TimeoutPIN into DidCloseMessageGonext. This
        /// path therefore always closes the session and raises Error instead of restarting the
        /// timer.
        /// </summary>
        void SetTimeoutPIN()
        {
            CallBack.CloseIndicator();
            SetMsgType(MsgTypes.TimeoutPIN);
            DidCloseMessageGonext(System.Windows.MessageBoxResult.Cancel);
        }

        /// <summary>
        /// Each non-empty Forward value is taken as a hex string, converted to bytes and serialized
        /// under its own tag, and the items are wrapped under Command_Data. If Forward is null or
        /// empty, ContinueTransaction is sent with no data.
        /// </summary>
        private void WriteDataandProgressPowerSaving()
        {
            TransactionStateArgs transactionState = GetInputPINStateArgs().TransactionState;

            List<byte> tlvList = new List<byte>();
            byte[] forward = null;
            if (transactionState.Forward != null && transactionState.Forward.Count > 0)
            {
                var forwardTag1 = StringUtility.ConvertToString(transactionState.Forward["AppLabel"]);
                if (forwardTag1.Length > 0)
                    tlvList.AddRange(BinaryUtil.SerializeWithTag(0xDFDF12, BinaryUtil.BytesWithHexString(forwardTag1)).ToArray());

                var forwardTag2 = StringUtility.ConvertToString(transactionState.Forward["AppPreferedName"]);
                if (forwardTag2.Length > 0)
                    tlvList.AddRange(BinaryUtil.SerializeWithTag(0xDFDF11, BinaryUtil.BytesWithHexString(forwardTag2)).ToArray());

                var forwardTag3 = StringUtility.ConvertToString(transactionState.Forward["UID"]);
                // An empty UID becomes "00", so the check below always passes. Whenever Forward
                // has entries, tag 0x9F1B is written with at least one byte; for example, an empty
                // UID gives a single zero byte.
                forwardTag3 = forwardTag3.Length == 0 ? "00" : forwardTag3;
                if (forwardTag3.Length > 0)
                    tlvList.AddRange(BinaryUtil.SerializeWithTag(0x9F1B, BinaryUtil.BytesWithHexString(forwardTag3)).ToArray());

                var forwardTag4 = StringUtility.ConvertToString(transactionState.Forward["aid"]);
                if (forwardTag4.Length > 0)
                    tlvList.AddRange(BinaryUtil.SerializeWithTag(0xDFDF10, BinaryUtil.BytesWithHexString(forwardTag4)).ToArray());

                var forwardTag5 = StringUtility.ConvertToString(transactionState.Forward["ModeCode"]);
                if (forwardTag5.Length > 0)
                    tlvList.AddRange(BinaryUtil.SerializeWithTag(0x9F49, BinaryUtil.BytesWithHexString(forwardTag5)).ToArray());

                var forwardTag61 = StringUtility.ConvertToString(transactionState.Forward["CID"]);
                if (forwardTag61.Length > 0)
                    tlvList.AddRange(BinaryUtil.SerializeWithTag(0xFF0E, BinaryUtil.BytesWithHexString(forwardTag61)).ToArray());

                var forwardTag62 = StringUtility.ConvertToString(transactionState.Forward["CVM"]);
                if (forwardTag62.Length > 0)
                    tlvList.AddRange(BinaryUtil.SerializeWithTag(0xFF0F, BinaryUtil.BytesWithHexString(forwardTag62)).ToArray());

                var forwardTag63 = StringUtility.ConvertToString(transactionState.Forward["9F88"]);
                if (forwardTag63.Length > 0)
                    tlvList.AddRange(BinaryUtil.SerializeWithTag(0xFF0D, BinaryUtil.BytesWithHexString(forwardTag63)).ToArray());

                var forwardTag64 = StringUtility.ConvertToString(transactionState.Forward["9F89"]);
                if (forwardTag64.Length > 0)
                    tlvList.AddRange(BinaryUtil.SerializeWithTag(0x9F01, BinaryUtil.BytesWithHexString(forwardTag64)).ToArray());

                // The collected items become the value of one Command_Data TLV.
                forward = BinaryUtil.SerializeWithTag((uint)TLVTag.Command_Data, tlvList.ToArray());
            }
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;
            // The state becomes WaitResponse before the command is written, and the
            // continue-transaction timeout is started after the write.
            State = FlowStateResult.RequestState.WaitResponse;

            TorvovanCommand cmd = MPICommandCreater.CommandWithType(MPICommandType.ContinueTransaction, null, null, forward);
            TorvovanManager.WriteData(cmd);

            SetTimeout(MPIConstant.MPI_TIMEOUT_CONTINUE_TRANSACTION);
        }

        /// <summary>
        /// The card approved the transaction. This stops the timeout, decides whether a signature
        /// is needed and continues into the flow created from APP_ASSEMBLY_INPUTPIN_OFFLINEAPPROVE
        /// with the same Args.
        /// </summary>
        private void TransactionApproveSuccess(ResponseData response)
        {
            CancelTimeout();
            GetInputPINStateArgs().TransactionState.NeedsSign = NeedsSignature(response);

            var result = Result;
            AssemblyParameters asmParam = APP_ASSEMBLY_INPUTPIN_OFFLINEAPPROVE.CreateParameters(this);
            result.NextFlow = AssemblyInfo.CreateInstance(asmParam);
            result.NextArgs = Args;
            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        /// <summary>
        /// Online authorisation is required. This records AfterType Settlement and raises a
        /// continuing result without setting NextFlow here.
        /// </summary>
        private void TransactionOnlineSuccess(ResponseData response)
        {
            CancelTimeout();
            GetInputPINStateArgs().TransactionState.NeedsSign = NeedsSignature(response);
            GetInputPINStateArgs().AfterType = InputPINStateArgs.InputPINAfterType.Settlement;
            var result = Result;
            result.NextArgs = Args;
            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        /// <summary>
        /// Reads the Terminal Verification Results to choose a decline message. Bit 0x40 of the
        /// byte at index 1 is checked first, then bit 0x20 of the byte at index 2; otherwise a
        /// PIN-verification-failed message is shown. The first match wins, so index 1 = 0x40 gives
        /// ExpiredCard even when index 2 also has 0x20.
        /// </summary>
        private void TransactionDeclininedSuccess(ResponseData response)
        {
            CancelTimeout();
            State = FlowStateResult.RequestState.ReceivedResponse;

            TLVObject tlvObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Terminal_Verification_Results);
            byte[] tlv = tlvObj == null ? null : tlvObj.RawData;
            if ((BinaryUtil.ByteWithBytes(tlv, 1) & 0x40) == 0x40)
            {
                //The Transaction has been Declined as the PAN has Expired
                SetMsgType(MsgTypes.ExpiredCard);

                // Asks the terminal to display the error text before the dialog is shown on this
                // side.
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, CoreMessage.ERR_MSG_2_4));

                DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.TXT_EXPIRED_CARD), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE), System.Windows.MessageBoxButton.OKCancel, System.Windows.MessageBoxImage.Hand));
            }
            else if ((BinaryUtil.ByteWithBytes(tlv, 2) & 0x20) == 0x20)
            {
                //The Transaction has been Declined as the Card has been Blocked
                SetMsgType(MsgTypes.LimitPIN);
                // LimitPIN takes the abort path in DidCloseMessageGonext once the message is
                // closed; this message offers no choice to continue.
                TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, CoreMessage.ERR_MSG_2_4));
                DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.TXT_INVALID_PIN), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE)));

            }
            else
            {
                // UnavailableCard offers OK and Cancel, which lead to the confirmation handling in
                // DidCloseMessageGonext.
                SetMsgType(MsgTypes.UnavailableCard);
                DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.TXT_PIN_VERIFICATION_FAILED), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE), System.Windows.MessageBoxButton.OKCancel, System.Windows.MessageBoxImage.Exclamation));
            }
        }

        /// <summary>未終了の動作への返答</summary>
        /// <param name="response">T:返答予定のレスポンス</param>
        public override void UnSolicitedResponseDidReceive(ResponseData response)
        {
            // The Status_Code byte classifies unsolicited messages. A value of 2 carries a
            // PIN-entry status, 10 and 11 end with PoweringOff, and any other value ends with the
            // RemovingCard abort.
            TLVObject tlvObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Status_Code);
            byte[] tlv = tlvObj == null ? null : tlvObj.RawData;
            switch (BinaryUtil.ByteWithBytes(tlv))
            {
                case 2:
                    SolicitedPINEntryStatus(response);
                    break;
                case 10://Power Button Pressed
                case 11://Power Off
                   WaitsInputPIN = false;
                    SetMsgType(MsgTypes.PoweringOff);
                    DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.TXT_TRANS_CANCELLED), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE)));
                    break;
                default:
                    WaitsInputPIN = false;
                    SetMsgType(MsgTypes.RemovingCard);
                    DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.ERR_MSG_2_4), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE)));
                    break;
            }
        }

        /// <summary>
        /// Handles a PIN-entry status sent by the terminal. Any open message is closed first, and
        /// only a successful response is processed. Prompts are shown through Task.Run, so this
        /// handler returns while the dialog stays open. When the dialog closes,
        /// DidCloseMessageGonext restarts the timeout for RequestPIN and FailedPIN.
        /// </summary>
        private void SolicitedPINEntryStatus(ResponseData response)
        {
            Action firstDisplayHand = null;
            Action pinDisplayHand = null;
            Action secondDisplayHand = null;
            Action thirdDisplayHand = null;
            ShowMessages.CloseMessage();

            if (response.IsSuccess())
            {
                CancelTimeout();

                TLVObject tlvObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Pin_ENtry_Status);
                byte[] tlv = tlvObj == null ? null : tlvObj.RawData;
                // A reply without a Pin_ENtry_Status item is handled like the first prompt. It
                // marks PIN waiting, turns PIN input on in the UI, shows the enter-PIN message and
                // starts the enter-PIN timeout.
                if (tlv == null)
                {
                    this.WaitsInputPIN = true;
                    SetMsgType(MsgTypes.RequestPIN);
                    EMVCore.Common.CallBack.InputPin(true);
                    if (firstDisplayHand == null)
                        firstDisplayHand = () => ShowFirstEnterPIN();
                    Task.Run(firstDisplayHand);

                    SetTimeout(MPIConstant.MPI_TIMEOUT_ENTER_PIN);
                }
                else
                {
                    switch (BinaryUtil.ByteWithBytes(tlv))
                    {
                        case 0x01:/*Prompted For PIN */
                            // Status 0x01 before any earlier successful status shows the normal
                            // prompt. After one, it means the previous PIN was wrong, so it shows
                            // the invalid-PIN message with FailedPIN.
                            if (_isFirstInputPin)
                            {
                                this.WaitsInputPIN = true;
                                SetMsgType(MsgTypes.RequestPIN);
                                EMVCore.Common.CallBack.InputPin(true);
                                if (pinDisplayHand == null)
                                    pinDisplayHand = () => ShowEnterPIN();
                                Task.Run(pinDisplayHand);
                            }
                            else
                            {
                                SetMsgType(MsgTypes.FailedPIN);
                                if (secondDisplayHand == null)
                                    secondDisplayHand = () => ShowSecondEnterPIN();
                                Task.Run(secondDisplayHand);
                            }
                            SetTimeout(MPIConstant.MPI_TIMEOUT_ENTER_PIN);
                            break;
                        case 0x02:/*PIN successfully entered */
                            // The PIN was accepted. The indicator stays up for two seconds on this
                            // thread, then OK is passed with SuccessPIN, which only returns the
                            // state to WaitResponse.
                            SetMsgType(MsgTypes.SuccessPIN);
                            EMVCore.Common.CallBack.InputPin(false);
                            CallBack.ShowIndicatorNoPrgBar(CoreMessage.GetMessage(CoreMessage.MSG_ENTERED_PIN_SUCCESSFULLY), true);
                            System.Threading.Thread.Sleep(2000);
                            CallBack.CloseIndicator();
                            DidCloseMessageGonext(System.Windows.MessageBoxResult.OK);
                            break;
                        case 0x03:/*PIN Try Limit Exceeded */
                            SetMsgType(MsgTypes.FailedPIN);
                            // The PIN try limit was exceeded. If DialogCloseTimeWarning is set,
                            // the message runs on a task and is closed after at most that many
                            // seconds ("5" waits up to 5000 ms). Otherwise the message is shown
                            // here, and its closing goes through DidCloseMessageGonext as
                            // FailedPIN.
                            string warningTime = AppDelegate.DialogCloseTimeWarning;
                            if (!string.IsNullOrEmpty(warningTime))
                            {
                                if (thirdDisplayHand == null)
                                    thirdDisplayHand = () => ShowThirdEnterPIN();
                                Task task = Task.Run(thirdDisplayHand);
                                task.Wait(int.Parse(warningTime) * 1000);
                                ShowMessages.CloseMessage();
                            }
                            else
                                DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.TXT_PIN_USE_EXCEEDED), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE), System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation));

                            SetTimeout(MPIConstant.MPI_TIMEOUT_ENTER_PIN);
                            break;
                        case 0x05:/*No PIN Entered */
                            // No PIN was entered: PIN waiting stops, and the signature decision is
                            // made from this status reply.
                            this.WaitsInputPIN = false;
                            GetInputPINStateArgs().TransactionState.NeedsSign = NeedsSignature(response);
                            break;
                        default:
                            break;
                    }
                }
                    // Cleared for every successful response, whatever its status value.
                    _isFirstInputPin = false;
            }
        }

        /// <summary>署名が必要かどうか</summary>
        /// <returns>bool</returns>
        private bool NeedsSignature(ResponseData response)
        {
            // Once NeedsSign is true, it stays true. Otherwise a signature is required in two
            // cases: the TVR byte at index 2 has bit 0x08 set and a real cardholder verification
            // status is present, or no such status exists and the CVM Results text contains a 1.
            // Example: status 1E with that TVR bit gives true; status 00 with all-zero CVM Results
            // gives false.
            if (GetInputPINStateArgs().TransactionState.NeedsSign)
                return true;

            string textCVMStatus;
            bool isNoCardVerification;
            byte[] tlvCardVeriStatus = CardVerificationStatus(response);
            textCVMStatus = BinaryUtil.HexStringWithBytes(tlvCardVeriStatus);
            isNoCardVerification = false;
            // A missing status, or one of the values 00, FF, 3F or 5F, counts as no card
            // verification.
            if (tlvCardVeriStatus == null || textCVMStatus.Equals("00") || textCVMStatus.Equals("FF") || textCVMStatus.Equals("3F") || textCVMStatus.Equals("5F"))
                isNoCardVerification = true;

            bool hasNoCVMCondition = NoCVMCondition(response);
            if (hasNoCVMCondition && !isNoCardVerification)
                return true;

            if (isNoCardVerification)
            {
                TLVObject tlvObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Cardholder_Verification_Method_CVM_Results);
                byte[] cvmTLV = tlvObj == null ? null : tlvObj.RawData;
                // The CVM Results are rendered as a string of binary digits, starting at index 0.
                var cvmText = BinaryUtil.BinaryStringWithBytes(cvmTLV, 0);
                if (cvmText.Contains("1") || cvmText.Contains("0111") || cvmText.Contains("1111"))
                    return true;
            }
            return false;
        }

        /// <summary>
        /// Returns the raw Cardholder_Verification_Status bytes, or null when the reply has no such
        /// item.
        /// </summary>
        private byte[] CardVerificationStatus(ResponseData response)
        {
            TLVObject tlvObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Cardholder_Verification_Status);
            return tlvObj?.RawData;
        }

        /// <summary>
        /// Returns true only when the TVR exists and its byte at index 2 has bit 0x08 set. A
        /// missing TVR gives false.
        /// </summary>
        private bool NoCVMCondition(ResponseData response)
        {
            TLVObject tlvObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Terminal_Verification_Results);
            byte[] tlvVerificationResults = tlvObj == null ? null : tlvObj.RawData;
            if (tlvVerificationResults == null) return false;

            return (BinaryUtil.ByteWithBytes(tlvVerificationResults, 2) & 0x08) == 0x08;
        }

        /// <summary>
        /// Stores the four characters after the first D in the hex text of the masked Track 2 as
        /// the expiry date. Example: hex 1234D2512... stores 2512. Without a D, nothing is stored
        /// and ExpiryDate keeps its value.
        /// </summary>
        private void SolicitedGetExpiryDateWithResponseData(ResponseData response)
        {
            string expiryData = string.Empty;
            string track2Data = string.Empty;
            string resultText = string.Empty;

            TLVObject tlvObj = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.ICC_Masked_Track_2);
            byte[] track2TLV = tlvObj == null ? null : tlvObj.RawData;
            track2Data = BinaryUtil.HexStringWithBytes(track2TLV);
            if (track2Data.Contains("D"))
                resultText = "D";

            if (!string.IsNullOrEmpty(resultText))
            {
                expiryData = track2Data.Substring(track2Data.IndexOf(resultText) + 1, 4);
            }
            if (!string.IsNullOrEmpty(expiryData))
                GetInputPINStateArgs().TransactionState.ExpiryDate = expiryData;
        }

        /// <summary>
        /// Runs on a background task. Its closing reaches DidCloseMessageGonext with whatever
        /// _msgType holds at that moment.
        /// </summary>
        private void ShowFirstEnterPIN()
        {
            DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.MSG_EMV_ENTER_PIN), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE), System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Asterisk));
        }

        private void ShowEnterPIN()
        {
            DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.MSG_EMV_ENTER_PIN), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE), System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Asterisk));
        }

        private void ShowSecondEnterPIN()
        {
            DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.TXT_INVALID_PIN), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE), System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation));
        }

        /// <summary>
        /// Used when DialogCloseTimeWarning is set; the caller closes the message after its wait
        /// ends.
        /// </summary>
        private void ShowThirdEnterPIN()
        {
            DidCloseMessageGonext(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessage.TXT_PIN_USE_EXCEEDED), CoreMessage.GetMessage(CoreMessage.TXT_CONTINUE), System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation));
        }
    }
}
