/*
 * Uploads a bundled image to the terminal in chunks, then hands over to the display step. Execute
 * converts the image to a byte array with ImageConverter and sends the first chunk. Each chunk is
 * a command built by MPIUtil.StreamBinaryCommandWithBinary, which also picks chunkLength through
 * its ref argument, followed by the raw chunk bytes. Each solicited reply, whose content is not
 * inspected, advances sentLength by that chunk length. Another chunk is sent until the whole image
 * has gone, and then the flow continues to TerminalStatusDisplayTechnicalConformityImage.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using System;
using System.Drawing;
namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.TechnicalConformity
{
	public class TerminalStatusStreamTechnicalConformityBinary : MPIFlowState
	{
		/// <summary>
		/// Written by the command helper on every send and read when the matching reply arrives, so
		/// it always describes the chunk just acknowledged.
		/// </summary>
		private ulong chunkLength;

		private byte[] imageBinary;

		private ulong totalLength;

		/// <summary>
		/// Starts at the ulong default of 0, so the first chunk begins at offset 0.
		/// </summary>
		private ulong sentLength;

		public TerminalStatusStreamTechnicalConformityBinary()
		{
		}

		private byte[] GetImageBinary()
		{
			return this.imageBinary;
		}

		private void SetImageBinary(byte[] binary)
		{
			this.imageBinary = binary;
		}

		private ulong GetTotalLength()
		{
			return this.totalLength;
		}

		private void SetTotalLength(ulong length)
		{
			this.totalLength = length;
		}

		private ulong GetSentLength()
		{
			return this.sentLength;
		}

		private void SetSentLength(ulong length)
		{
			this.sentLength = length;
		}

		public override void SolicitedResponseDidReceive(EMVCore.TorvovanTerminal.TLVParser.Parser.ResponseData response)
		{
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
			// Suppose the helper picked 4096, 4096 and 1808 bytes for a 10000-byte image.
			// sentLength would go 4096, then 8192, then 10000. Only then is 10000 > 10000 false,
			// so the display step follows.
			this.SetSentLength(this.GetSentLength() + this.chunkLength);
			if (this.GetTotalLength() > this.GetSentLength())
			{
				this.SendNextChunk();
			}
			else
			{
				this.ProceedToDisplayImage();
			}
		}

		public override void Execute()
		{
			base.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
			ImageConverter imageConverter = new ImageConverter();
			Image image = ImageResources.TechnicalConformityImage();
			this.SetImageBinary((byte[])imageConverter.ConvertTo(image, typeof(byte[])));
			this.SetTotalLength((ulong)this.GetImageBinary().Length);
			this.SendNextChunk();
		}

		private void SendNextChunk()
		{
			// The helper must set chunkLength before the copy below uses it. The header and the
			// chunk bytes are written as two separate writes, and the timeout is armed after both.
			base.TorvovanManager.WriteData(MPIUtil.StreamBinaryCommandWithBinary(this.GetImageBinary(), this.GetSentLength(), ref this.chunkLength));
			base.State = FlowStateResult.RequestState.WaitResponse;
			byte[] chunk = new byte[this.chunkLength];
			Array.Copy(this.GetImageBinary(), (long)this.GetSentLength(), chunk, 0, (long)this.chunkLength);
			base.TorvovanManager.WriteData(chunk);
			base.SetTimeout(MPIConstant.MPI_TIMEOUT_STREAM_BINARY);
		}

		private void ProceedToDisplayImage()
		{
			FlowStateResult result = base.Result;
			result.NextFlow = new TerminalStatusDisplayTechnicalConformityImage();
            result.NextArgs = this.Args;
			base.Result.Continuation = true;
			base.RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}
	}
}
