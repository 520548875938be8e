/*
 * Sends SelectFile with argument "A" and picks the next step from the file size the terminal
 * reports. A zero or missing size leads to TerminalStatusStreamTechnicalConformityBinary, which
 * uploads the image first. A non-zero size goes straight to
 * TerminalStatusDisplayTechnicalConformityImage. Either way, the same args are passed on with
 * Continuation set.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System.Collections.Generic;
namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.TechnicalConformity
{
	public class TerminalStatusSelectTechnicalConformityFile : MPIFlowState
	{
		public TerminalStatusSelectTechnicalConformityFile()
		{
		}

		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			byte[] fileSize;
			Dictionary<string, object> tlv = response.Tlv;
			// A reply without TLV data is ignored and the timeout stays armed.
			if (tlv == null)
			{
				return;
			}
			base.CancelTimeout();
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
			{
				base.CancelStatusWait();
			}
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
			{
				return;
			}
			base.State = FlowStateResult.RequestState.ReceivedResponse;
			TLVObject fileSizeTlv = MPIUtil.TlvObjectForDictionary(tlv, TLVTag.UNKNOWN_H);
			if (fileSizeTlv == null)
			{
				fileSize = null;
			}
			else
			{
				fileSize = fileSizeTlv.RawData;
			}
			// The null and length checks short-circuit before the conversion. Bytes 00 00 become
			// "0000", which is 0, so the image is streamed. Bytes 01 2C become "012C", which is
			// 300, so the image is displayed directly.
			if (fileSize == null || fileSize.Length == 0 || BinaryUtil.IntWithHexString(BinaryUtil.HexStringWithBytes(fileSize)) == 0)
			{
				base.Result.NextFlow = new TerminalStatusStreamTechnicalConformityBinary();
			}
			else
			{
				base.Result.NextFlow = new TerminalStatusDisplayTechnicalConformityImage();
			}
			this.PrepareNextArgs();
			base.RaiseResult();
		}

		public override void Execute()
		{
			base.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
			base.State = FlowStateResult.RequestState.WaitResponse;
			base.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.SelectFile, null, null, "A"));
			base.SetTimeout(MPIConstant.MPI_TIMEOUT_SELECT_FILE);
		}

		private void PrepareNextArgs()
		{
			base.Result.NextArgs = this.Args;
			base.Result.Continuation = true;
		}
	}
}
