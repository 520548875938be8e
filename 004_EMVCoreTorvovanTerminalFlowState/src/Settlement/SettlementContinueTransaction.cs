/*
 * Builds and sends the continue-transaction command for a settlement from the stored authorisation
 * EMV TLV, then routes the device's answer. Execute stores the args and calls ContinueTransaction,
 * which writes the command, sets the state to WaitResponse and starts a timeout. On a successful
 * reply, SolicitedResponseDidReceive reads the first TLV tag as the outcome, stores it on the
 * TransactionStateArgs, and calls approved or declined; each of these picks the next window
 * through AssemblyInfo. Error status words and unsolicited status codes show a message, set
 * _RequestFlow, and then call showClosePopup, which hands off to SettlementAbortTransaction unless
 * the state is already Cancel.
 */
using EMVCore.AssemblyClass;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.LanSetting;
using EMVCore.TorvovanTerminal.FlowState.Common.Login;
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;
using EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Shift;
using EMVCore.Trace;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
namespace EMVCore.TorvovanTerminal.FlowState.Settlement
{
	public class SettlementContinueTransaction : MPIFlowState
	{
		/// <summary>
		/// Set just before each showClosePopup call. Approve and Decline both lead to
		/// SettlementAbortTransaction; None only puts the state back to WaitResponse.
		/// </summary>
		private enum RequestFlowType
		{
			None,
			Approve,
			Decline
		}
		private SettlementContinueTransaction.RequestFlowType _RequestFlow;
		/// <summary>
		/// Filled in Execute by casting Args, so it is null until Execute has run.
		/// </summary>
		private SettlementStateArgs _OwnArgs;
		public SettlementContinueTransaction()
		{
		}
		private void setRequestFlow(SettlementContinueTransaction.RequestFlowType value)
		{
			this._RequestFlow = value;
		}
		private SettlementContinueTransaction.RequestFlowType getRequestFlow()
		{
			return this._RequestFlow;
		}
		public SettlementStateArgs OwnArgs
		{
			get
			{
				return this._OwnArgs;
			}
			set
			{
				this._OwnArgs = value;
			}
		}
		/// <summary>
		/// The message box result is passed in after the message has been shown. With Approve or
		/// Decline set, this fills Result to continue into SettlementAbortTransaction with the same
		/// Args and raises with last state Error.
		/// </summary>
		private void showClosePopup(MessageBoxResult result)
		{
			// A cancelled flow has already ended, so no second result is raised for it.
			if (this.State == FlowStateResult.RequestState.Cancel)
			{
				return;
			}
			SettlementContinueTransaction.RequestFlowType requestFlow = this.getRequestFlow();
			if (requestFlow == SettlementContinueTransaction.RequestFlowType.Approve || requestFlow == SettlementContinueTransaction.RequestFlowType.Decline)
			{
				FlowStateResult flowResult = base.Result;
				flowResult.NextFlow = new SettlementAbortTransaction();
				flowResult.NextArgs = base.Args;
				flowResult.Treated = true;
				flowResult.Continuation = true;
				base.RaiseResultWithLastState(FlowStateResult.RequestState.Error);
				return;
			}
			this.State = FlowStateResult.RequestState.WaitResponse;
		}
		/// <summary>
		/// A successful reply carries the second AC outcome. A failed reply is handled by its
		/// status word, and every failure path ends in showClosePopup.
		/// </summary>
		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			if (response.IsSuccess())
			{
				// A successful reply with no TLV is ignored. The state stays WaitResponse and the
				// timeout keeps running.
				if (response.Tlv.Count == 0)
				{
					return;
				}
				CallBack.ShowIndicator(CoreMessage.GetMessage(CoreMessageType.REQUEST_AUTH_CODE), false);
				TransactionStateArgs transactionState = this.OwnArgs.TransactionState;
				// The outcome tag is the first TLV key, parsed from hex. For example, the key "0A"
				// gives byte 10. The whole reply body is stored as SecondAC.
				byte secondACTag = BinaryUtil.ByteWithHexString(Enumerable.First<KeyValuePair<string, object>>(response.Tlv).Key);
				transactionState.SecondACTag = secondACTag;
				transactionState.SecondAC = response.Body;
				TLVTag outcomeTag = (TLVTag)Enum.ToObject(typeof(TLVTag), Convert.ToUInt32(secondACTag));
				// Only Transaction_Approved and Transaction_Declined are acted on. Any other tag
				// returns with the indicator still shown and the flow still waiting.
				if (outcomeTag != TLVTag.Transaction_Approved)
				{
					if (outcomeTag != TLVTag.Transaction_Declined)
					{
						return;
					}
					this.declined(response);
				}
				else
				{
					this.approved(response);
				}
				return;
			}
			// Sw is parsed from a hex string. Status word 40769 gets the operation-in-progress
			// message and every other failure gets the general error message. Both set Approve, so
			// both continue to the abort flow.
			uint statusWord = BinaryUtil.IntWithHexString(response.Sw);
			if (statusWord == 40769u)
			{
				this.setRequestFlow(SettlementContinueTransaction.RequestFlowType.Approve);
				this.showClosePopup(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessageType.MPI_ERROR_OPERATION_IN_PROGRESS), CoreMessage.GetMessage(CoreMessageType.COMMON_COMMON_INFO_DIALOG_TITLE)));
				return;
			}
			this.setRequestFlow(SettlementContinueTransaction.RequestFlowType.Approve);
			this.showClosePopup(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessageType.MPI_ERROR_GENERAL_ERROR), CoreMessage.GetMessage(CoreMessageType.COMMON_COMMON_INFO_DIALOG_TITLE)));
		}
		public override void UnSolicitedResponseDidReceive(ResponseData response)
		{
			// The status code is the single byte held in the Status_Code TLV of the unsolicited
			// message.
			TLVObject statusCodeTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Status_Code);
			byte[] rawData = (statusCodeTlv != null) ? statusCodeTlv.RawData : null;
			byte statusCode = BinaryUtil.ByteWithBytes(rawData);
			switch (statusCode)
			{
			// Codes 10 and 11 show the user-cancel message and set Decline. Any other code shows
			// the general error and sets Approve. Either way showClosePopup moves to the abort
			// flow.
			case 10:
			case 11:
				this.setRequestFlow(SettlementContinueTransaction.RequestFlowType.Decline);
				this.showClosePopup(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessageType.MPI_ERROR_USER_CANCEL), CoreMessage.GetMessage(CoreMessageType.COMMON_COMMON_INFO_DIALOG_TITLE)));
				return;
			default:
				this.setRequestFlow(SettlementContinueTransaction.RequestFlowType.Approve);
				this.showClosePopup(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessageType.MPI_ERROR_GENERAL_ERROR), CoreMessage.GetMessage(CoreMessageType.COMMON_COMMON_INFO_DIALOG_TITLE)));
				return;
			}
		}
		/// <summary>
		/// Args must be a SettlementStateArgs, or the cast throws InvalidCastException.
		/// </summary>
		public override void Execute()
		{
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;
			this.OwnArgs = (SettlementStateArgs)this.Args;
			this.ContinueTransaction();
		}
		/// <summary>
		/// Decodes the Base64 EMV TLV stored under WfItem.EMV_TLV in the Auth data. It copies each
		/// of Authorisation_Response_Code, UNKNOWN_Q, UNKNOWN_O and UNKNOWN_P, in that order, only
		/// when the value is present and non-empty.
		/// </summary>
		public void ContinueTransaction()
		{
			TransactionStateArgs transactionState = this.OwnArgs.TransactionState;
			List<byte> commandData = new List<byte>();
			Dictionary<string, object> authTlv = TLVParser.Parser.TLVParser.DecodeWithBytes(Convert.FromBase64String(transactionState.Auth[WfItem.EMV_TLV]));
			byte[] dataField = null;
			TLVObject authorisationResponseCodeTlv = MPIUtil.TlvObjectForDictionary(authTlv, TLVTag.Authorisation_Response_Code);
			byte[] authorisationResponseCode = (authorisationResponseCodeTlv != null) ? authorisationResponseCodeTlv.RawData : null;
			if (authorisationResponseCode != null && authorisationResponseCode.Length != 0)
			{
				commandData.AddRange(BinaryUtil.SerializeWithTag((uint)TLVTag.Authorisation_Response_Code, authorisationResponseCode).ToArray());
			}
			TLVObject issuerAuthenticationDataTlv = MPIUtil.TlvObjectForDictionary(authTlv, TLVTag.UNKNOWN_Q);
			byte[] issuerAuthenticationData = (issuerAuthenticationDataTlv != null) ? issuerAuthenticationDataTlv.RawData : null;
			if (issuerAuthenticationData != null && issuerAuthenticationData.Length != 0)
			{
				commandData.AddRange(BinaryUtil.SerializeWithTag((uint)TLVTag.UNKNOWN_Q, issuerAuthenticationData).ToArray());
			}
			// When neither the response code nor UNKNOWN_Q has a value, the response code tag is
			// written with the bytes of WfItem.MPI_3F. This way the command always carries one of
			// the two.
			if (authorisationResponseCode == null || authorisationResponseCode.Length == 0)
			{
				if (issuerAuthenticationData == null || issuerAuthenticationData.Length == 0)
				{
					commandData.AddRange(BinaryUtil.SerializeWithTag((uint)TLVTag.Authorisation_Response_Code, BinaryUtil.BytesWithHexString(WfItem.MPI_3F)).ToArray());
				}
			}
			TLVObject issuerScriptTemplate1Tlv = MPIUtil.TlvObjectForDictionary(authTlv, TLVTag.UNKNOWN_O);
			byte[] issuerScriptTemplate1 = (issuerScriptTemplate1Tlv != null) ? issuerScriptTemplate1Tlv.RawData : null;
			if (issuerScriptTemplate1 != null && issuerScriptTemplate1.Length != 0)
			{
				commandData.AddRange(BinaryUtil.SerializeWithTag((uint)TLVTag.UNKNOWN_O, issuerScriptTemplate1).ToArray());
			}
			TLVObject issuerScriptTemplate2Tlv = MPIUtil.TlvObjectForDictionary(authTlv, TLVTag.UNKNOWN_P);
			byte[] issuerScriptTemplate2 = (issuerScriptTemplate2Tlv != null) ? issuerScriptTemplate2Tlv.RawData : null;
			if (issuerScriptTemplate2 != null && issuerScriptTemplate2.Length != 0)
			{
				commandData.AddRange(BinaryUtil.SerializeWithTag((uint)TLVTag.UNKNOWN_P, issuerScriptTemplate2).ToArray());
			}
			// The collected TLVs are wrapped as the value of a single Command_Data TLV, which
			// becomes the command's data field.
			dataField = BinaryUtil.SerializeWithTag((uint)TLVTag.Command_Data, commandData.ToArray());
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;
			// The state is set before writing, so the flow is already waiting when the reply
			// arrives.
			this.State = FlowStateResult.RequestState.WaitResponse;
			this.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.ContinueTransaction, null, null, dataField));
			base.SetTimeout(MPIConstant.MPI_TIMEOUT_CONTINUE_TRANSACTION);
		}
		/// <summary>
		/// Stops the timeout and records on the shared transaction state whether a signature is
		/// needed. It then continues with the same Args into the window created for
		/// SETTLEMENT_CONFIRM_WINDOW_360.
		/// </summary>
		private void approved(ResponseData response)
		{
			base.CancelTimeout();
			this.OwnArgs.TransactionState.NeedsSign = this.checkSignature(response);
			FlowStateResult result = base.Result;
			AssemblyParameters parameters = new AssemblyParameters(WindowItem.SETTLEMENT_CONFIRM_WINDOW_360);
			result.NextFlow = AssemblyInfo.CreateInstance(parameters);
			result.NextArgs = base.Args;
			result.Continuation = true;
			base.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}
		private void declined(ResponseData response)
		{
			base.CancelTimeout();
			this.State = FlowStateResult.RequestState.ReceivedResponse;
			TransactionStateArgs transactionState = this.OwnArgs.TransactionState;
			FlowStateResult result = base.Result;
			AssemblyParameters parameters = null;
			// IsOnlineSuccess selects the 720 window, and it wins if both flags are true.
			// IsOnlineFailure alone selects the 990 window. Neither flag selects the 830 window.
			if (transactionState.IsOnlineSuccess || transactionState.IsOnlineFailure)
			{
				if (transactionState.IsOnlineSuccess)
				{
					parameters = new AssemblyParameters(WindowItem.SETTLEMENT_ONLINE_SUCCESS_DECLINE_720);
				}
				else
				{
					parameters = new AssemblyParameters(WindowItem.SETTLEMENT_ONLINE_DECLINE_990);
				}
			}
			else
			{
				parameters = new AssemblyParameters(WindowItem.SETTLEMENT_ONLINE_FAILURE_DECLINE_830);
			}
			result.NextFlow = AssemblyInfo.CreateInstance(parameters);
			result.NextArgs = base.Args;
			result.Continuation = true;
			base.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}
		/// <summary>
		/// Reads the Cardholder_Verification_Status TLV. If it is missing or its hex is 0000, 3F00,
		/// 0F00 or FF00, the CVM results decide and the TVR is ignored. Otherwise only the TVR bit
		/// decides. For example, a status of "1E00" with the TVR bit set returns true.
		/// </summary>
		private bool checkSignature(ResponseData response)
		{
			byte[] verificationStatus = this.getCardholderVerificationStatus(response);
			string verificationStatusHex = BinaryUtil.HexStringWithBytes(verificationStatus);
			bool useCvmResults = false;
			if (verificationStatus == null || verificationStatusHex.Equals("0000") || verificationStatusHex.Equals("3F00") || verificationStatusHex.Equals("0F00") || verificationStatusHex.Equals("FF00"))
			{
				useCvmResults = true;
			}
			if (this.isNeedToSignatureAboutTerminalVerificationResults(response) && !useCvmResults)
			{
				return true;
			}
			if (useCvmResults)
			{
				TLVObject cvmResultsTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Cardholder_Verification_Method_CVM_Results);
				byte[] cvmResults = (cvmResultsTlv != null) ? cvmResultsTlv.RawData : null;
				// The CVM results bytes are turned into a bit string from offset 0. Each condition
				// pattern matches as a substring anywhere in it.
				string cvmResultsBits = BinaryUtil.BinaryStringWithBytes(cvmResults, 0u);
				if (cvmResultsBits.Contains(BinarySignatureVerificationConditionBits.ALWAYS_SIGN) || cvmResultsBits.Contains(BinarySignatureVerificationConditionBits.ALWAYS_ON_PAPER) || cvmResultsBits.Contains(BinarySignatureVerificationConditionBits.SIGN_WHEN_RANDOMLY_SELECTED))
				{
					return true;
				}
			}
			return false;
		}
		private byte[] getCardholderVerificationStatus(ResponseData response)
		{
			TLVObject verificationStatusTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Cardholder_Verification_Status);
			if (verificationStatusTlv != null)
			{
				return verificationStatusTlv.RawData;
			}
			return null;
		}
		/// <summary>
		/// Takes the third TVR byte (index 2) and tests bit 0x08. For example, 0x0C gives 12 &amp;
		/// 8 = 8, which is true; 0x04 gives false. A missing TVR gives false.
		/// </summary>
		private bool isNeedToSignatureAboutTerminalVerificationResults(ResponseData response)
		{
			TLVObject tvrTlv = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Terminal_Verification_Results);
			byte[] tvr = (tvrTlv != null) ? tvrTlv.RawData : null;
			if (tvr == null)
			{
				return false;
			}
			int thirdByte = BinaryUtil.ByteWithBytes(tvr, 2u);
			return (thirdByte & 8) == 8;
		}
	}
}
