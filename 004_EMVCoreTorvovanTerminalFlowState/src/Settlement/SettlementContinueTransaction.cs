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
	/// <summary>
	/// Flow state that sends the online authorisation result to the reader as a ContinueTransaction
	/// command, then routes to a confirm or decline screen depending on the reader's final answer.
	/// </summary>
	public class SettlementContinueTransaction : MPIFlowState
	{
		private enum RequestFlowType
		{
			None,
			Approve,
			Decline
		}
		private SettlementContinueTransaction.RequestFlowType _RequestFlow;
		private SettlementStateArgs _OwnArgs;
		public SettlementContinueTransaction()
		{
		}
		private void setRequestFlow(SettlementContinueTransaction.RequestFlowType sender)
		{
			this._RequestFlow = sender;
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
		/// Once the flow is cancelled, nothing further happens here. After a failure with Approve
		/// or Decline set, the flow always moves to SettlementAbortTransaction, so the WaitResponse
		/// fallback runs only while the request flow is still None.
		/// </summary>
		private void showClosePopup(MessageBoxResult result)
		{
			if (this.State == FlowStateResult.RequestState.Cancel)
			{
				return;
			}
			SettlementContinueTransaction.RequestFlowType requestFlow = this.getRequestFlow();
			if (requestFlow == SettlementContinueTransaction.RequestFlowType.Approve || requestFlow == SettlementContinueTransaction.RequestFlowType.Decline)
			{
				FlowStateResult result2 = base.Result;
				result2.NextFlow = new SettlementAbortTransaction();
				result2.NextArgs = base.Args;
				result2.Treated = true;
				result2.Continuation = true;
				base.RaiseResultWithLastState(FlowStateResult.RequestState.Error);
				return;
			}
			this.State = FlowStateResult.RequestState.WaitResponse;
		}
		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			if (response.IsSuccess())
			{
				// A successful reply with no TLV data is ignored, and the state keeps waiting for
				// a reply that carries one.
				if (response.Tlv.Count == 0)
				{
					return;
				}
				CallBack.ShowIndicator(CoreMessage.GetMessage(CoreMessageType.REQUEST_AUTH_CODE), false);
				TransactionStateArgs transactionState = this.OwnArgs.TransactionState;
				// Only the first TLV entry's tag is read, as a single byte, and it is kept with
				// the body as the second AC result.
				byte secondACTag = BinaryUtil.ByteWithHexString(Enumerable.First<KeyValuePair<string, object>>(response.Tlv).Key);
				transactionState.SecondACTag = secondACTag;
				transactionState.SecondAC = response.Body;
				TLVTag tLVTag = (TLVTag)Enum.ToObject(typeof(TLVTag), Convert.ToUInt32(secondACTag));
				TLVTag tLVTag2 = tLVTag;
				// A tag other than approved or declined leaves the flow waiting without moving on.
				if (tLVTag2 != TLVTag.Transaction_Approved)
				{
					if (tLVTag2 != TLVTag.Transaction_Declined)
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
			uint num = BinaryUtil.IntWithHexString(response.Sw);
			// 40769 is 0x9F41; this status word gets its own operation-in-progress message, but it
			// then closes the same way as any other failure.
			if (num == 40769u)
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
			TLVObject tLVObject = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Status_Code);
			byte[] rawData = (tLVObject != null) ? tLVObject.RawData : null;
			// With no Status_Code entry, the raw data passed on here is null.
			byte b = BinaryUtil.ByteWithBytes(rawData);
			switch (b)
			{
			// Status codes 10 and 11 are treated as a user cancel; every other unsolicited status
			// is treated as a general error.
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
		public override void Execute()
		{
			// Set before the command is written so that replies arriving for this step go through
			// the expected response filter.
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;
			this.OwnArgs = (SettlementStateArgs)this.Args;
			this.ContinueTransaction();
		}
		public void ContinueTransaction()
		{
			TransactionStateArgs transactionState = this.OwnArgs.TransactionState;
			List<byte> list = new List<byte>();
			// The EMV_TLV entry in the host reply is Base64, so a missing key or malformed text
			// throws here.
			Dictionary<string, object> dictionary = TLVParser.Parser.TLVParser.DecodeWithBytes(Convert.FromBase64String(transactionState.Auth[WfItem.EMV_TLV]));
			byte[] array = null;
			TLVObject tLVObject = MPIUtil.TlvObjectForDictionary(dictionary, TLVTag.Authorisation_Response_Code);
			byte[] rawData = (tLVObject != null) ? tLVObject.RawData : null;
			if (rawData != null && rawData.Length != 0)
			{
				list.AddRange(BinaryUtil.SerializeWithTag(138u, rawData).ToArray());
			}
			TLVObject tLVObject2 = MPIUtil.TlvObjectForDictionary(dictionary, TLVTag.UNKNOWN_Q);
			byte[] rawData2 = (tLVObject2 != null) ? tLVObject2.RawData : null;
			if (rawData2 != null && rawData2.Length != 0)
			{
				list.AddRange(BinaryUtil.SerializeWithTag(145u, rawData2).ToArray());
			}
			// When neither the 138 nor the 145 tag was supplied, a default 138 value from MPI_3F
			// is sent in its place, so the reader always gets a tag 138 or a tag 145.
			if (rawData == null || rawData.Length == 0)
			{
				if (rawData2 == null || rawData2.Length == 0)
				{
					list.AddRange(BinaryUtil.SerializeWithTag(138u, BinaryUtil.BytesWithHexString(WfItem.MPI_3F)).ToArray());
				}
			}
			TLVObject tLVObject3 = MPIUtil.TlvObjectForDictionary(dictionary, TLVTag.UNKNOWN_O);
			byte[] rawData3 = (tLVObject3 != null) ? tLVObject3.RawData : null;
			if (rawData3 != null && rawData3.Length != 0)
			{
				list.AddRange(BinaryUtil.SerializeWithTag(113u, rawData3).ToArray());
			}
			TLVObject tLVObject4 = MPIUtil.TlvObjectForDictionary(dictionary, TLVTag.UNKNOWN_P);
			byte[] rawData4 = (tLVObject4 != null) ? tLVObject4.RawData : null;
			if (rawData4 != null && rawData4.Length != 0)
			{
				list.AddRange(BinaryUtil.SerializeWithTag(114u, rawData4).ToArray());
			}
			// Every collected tag is wrapped in a single 224 (0xE0) container, which goes out even
			// if only the fallback tag is inside.
			array = BinaryUtil.SerializeWithTag(224u, list.ToArray());
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.NoneOrError;
			// The state and timeout sit on either side of WriteData so that a fast reply already
			// finds WaitResponse set.
			this.State = FlowStateResult.RequestState.WaitResponse;
			this.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.ContinueTransaction, null, null, array));
			base.SetTimeout(MPIConstant.MPI_TIMEOUT_CONTINUE_TRANSACTION);
		}
		private void approved(ResponseData response)
		{
			base.CancelTimeout();
			// NeedsSign is stored before moving on so the confirm screen can decide whether to ask
			// for a signature.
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
			// Offline (neither flag set) goes to the failure-decline screen; online success and
			// online failure each get their own decline screen.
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
		/// A signature is required when the TVR asks for one and the CV status is not in the listed
		/// set. When the status is missing or in that set, the CVM results bits decide instead.
		/// </summary>
		private bool checkSignature(ResponseData response)
		{
			byte[] array = this.getCardholderVerificationStatus(response);
			string text = BinaryUtil.HexStringWithBytes(array);
			bool flag = false;
			// A missing status is handled like the listed values "0000", "3F00", "0F00" and
			// "FF00", passing the decision to the CVM results.
			if (array == null || text.Equals("0000") || text.Equals("3F00") || text.Equals("0F00") || text.Equals("FF00"))
			{
				flag = true;
			}
			if (this.isNeedToSignatureAboutTerminalVerificationResults(response) && !flag)
			{
				return true;
			}
			if (flag)
			{
				TLVObject tLVObject = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Cardholder_Verification_Method_CVM_Results);
				byte[] rawData = (tLVObject != null) ? tLVObject.RawData : null;
				// With no CVM results tag, this converts null data, and the outcome rests on what
				// BinaryStringWithBytes returns for it.
				string text2 = BinaryUtil.BinaryStringWithBytes(rawData, 0u);
				if (text2.Contains(BinarySignatureVerificationConditionBits.ALWAYS_SIGN) || text2.Contains(BinarySignatureVerificationConditionBits.ALWAYS_ON_PAPER) || text2.Contains(BinarySignatureVerificationConditionBits.SIGN_WHEN_RANDOMLY_SELECTED))
				{
					return true;
				}
			}
			return false;
		}
		private byte[] getCardholderVerificationStatus(ResponseData response)
		{
			TLVObject tLVObject = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Cardholder_Verification_Status);
			if (tLVObject != null)
			{
				return tLVObject.RawData;
			}
			return null;
		}
		private bool isNeedToSignatureAboutTerminalVerificationResults(ResponseData response)
		{
			TLVObject tLVObject = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.Terminal_Verification_Results);
			byte[] array = (tLVObject != null) ? tLVObject.RawData : null;
			if (array == null)
			{
				return false;
			}
			// Reads byte index 2 (the third byte) of the TVR and tests bit 0x08.
			int num = (int)BinaryUtil.ByteWithBytes(array, 2u);
			return (num & 8) == 8;
		}
	}
}
