/*
 * Streams an update file to the device in chunks, then picks the next pre-settlement step. Execute
 * loads the whole file named by UpdateState into memory, records a config revision where one
 * applies, and sends the first chunk. Each solicited response advances currentSize by the last
 * chunkLength and sends the next chunk until the file size is covered. goNextFlow then chooses a
 * reboot, another update file or the P2PE check, in that priority, and passes the same Args on.
 */
namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
	public class PreSettlementStreamUpdateBinary : MPIFlowState
	{
		/// <summary>
		/// Length of the chunk sent last, filled through ref by StreamBinaryCommandWithBinary; it
		/// is added to currentSize when the device acknowledges.
		/// </summary>
		private ulong chunkLength;
		private PreSettlementStateArgs ownArgs;
		private byte[] updateData;
		private ulong updateSize;
		/// <summary>
		/// Offset of the first byte not yet acknowledged; it starts at 0.
		/// </summary>
		private ulong currentSize;
		public PreSettlementStreamUpdateBinary()
		{
		}
		private PreSettlementStateArgs getOwnArgs()
		{
			return ownArgs;
		}
		private void setOwnArgs(PreSettlementStateArgs input)
		{
			ownArgs = input;
		}
		private byte[] getUpdateData()
		{
			return updateData;
		}
		private void setUpdateData(byte[] input)
		{
			updateData = input;
		}
		private ulong getUpdateSize()
		{
			return updateSize;
		}
		private void setUpdateSize(ulong input)
		{
			updateSize = input;
		}
		private ulong getCurrentSize()
		{
			return currentSize;
		}
		private void setCurrentSize(ulong input)
		{
			currentSize = input;
		}
		public override void SolicitedResponseDidReceive(EMVCore.TorvovanTerminal.TLVParser.Parser.ResponseData response)
		{
			CancelTimeout();
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
			{
				CancelStatusWait();
			}
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
			{
				return;
			}
			State = FlowStateResult.RequestState.ReceivedResponse;
			// With chunks of 4096, 4096 and 1808 bytes for a 10000-byte file, currentSize goes
			// 4096, 8192, 10000, and the third acknowledgement ends the streaming because the test
			// is <=.
			setCurrentSize(getCurrentSize() + chunkLength);
			if (getUpdateSize() <= getCurrentSize())
			{
				goNextFlow();
				return;
			}
			streamUpdateBinary();
		}
		public override void Execute()
		{
			this.TorvovanManager.receiveResponseType = EMVCore.TorvovanTerminal.TorvovanManager.EAManager.ReceiveResponseType.Solicited;
			setOwnArgs((PreSettlementStateArgs)Args);
			string updateFilePath = getOwnArgs().UpdateState.UpdateFilePath();
			getFileVersion(updateFilePath);
			// The entire file is held in updateData; updateSize is its byte length.
			System.IO.FileStream stream = new System.IO.FileStream(updateFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read);
			setUpdateData(new byte[stream.Length]);
			stream.Read(getUpdateData(), 0, getUpdateData().Length);
			stream.Close();
			setUpdateSize((ulong)getUpdateData().Length);
			streamUpdateBinary();
		}
		private void getFileVersion(string path)
		{
			// Only file types ordered at or after Configs in UpdateStateUpdateFileType are scanned
			// for a revision.
			if (getOwnArgs().UpdateState.UpdateFileType < EMVCore.TorvovanTerminal.FlowState.Common.Update.UpdateStateArgs.UpdateStateUpdateFileType.Configs)
			{
				return;
			}
			// Paths that contain a particular marker string are skipped too.
			if (path.Contains(i.cj(-1296120172)))
			{
				return;
			}
			System.IO.StreamReader reader = new System.IO.StreamReader(path, System.Text.Encoding.UTF8);
			while (reader.Peek() > -1)
			{
				string line = reader.ReadLine();
				// A line counts only if it contains REVISION_START and the second part of its
				// regex split on MPI_CONFIG_SPLIT_STRING contains REVISION_STOP. Removing
				// REVISION_STOP leaves the revision, stored under the file name, and a later
				// matching line overwrites an earlier one.
				if (!line.Contains(EMVCore.Common.MPIConstant.MPI_CONFIG_KEY_REVISION_START))
				{
					continue;
				}
				string[] parts = System.Text.RegularExpressions.Regex.Split(line, EMVCore.Common.MPIConstant.MPI_CONFIG_SPLIT_STRING);
				string revisionPart = parts[1];
				if (!revisionPart.Contains(EMVCore.Common.MPIConstant.MPI_CONFIG_KEY_REVISION_STOP))
				{
					continue;
				}
				string revision = revisionPart.Replace(EMVCore.Common.MPIConstant.MPI_CONFIG_KEY_REVISION_STOP, string.Empty);
				string fileName = System.IO.Path.GetFileName(path);
				getOwnArgs().LatestConfigVersions[fileName] = revision;
			}
			reader.Close();
		}
		private void streamUpdateBinary()
		{
			// Command header first, then the raw chunk, in that order; chunkLength holds the chunk
			// length for both.
			byte[] command = EMVCore.TorvovanTerminal.TorvovanManager.MPIUtil.StreamBinaryCommandWithBinary(getUpdateData(), getCurrentSize(), ref chunkLength);
			this.TorvovanManager.WriteData(command);
			State = FlowStateResult.RequestState.WaitResponse;
			byte[] chunk = new byte[chunkLength];
			// The chunk is taken from updateData starting at currentSize and is chunkLength bytes
			// long.
			System.Array.Copy(getUpdateData(), (long)getCurrentSize(), chunk, 0, (long)chunkLength);
			this.TorvovanManager.WriteData(chunk);
			SetTimeout(EMVCore.Common.MPIConstant.MPI_TIMEOUT_STREAM_BINARY);
		}
		private void goNextFlow()
		{
			EMVCore.TorvovanTerminal.FlowState.Common.Update.UpdateStateArgs updateState;
			FlowStateResult result = Result;
			updateState = getOwnArgs().UpdateState;
			// A pending reboot wins over any remaining update files.
			if (updateState.IsReboot())
			{
				result.NextFlow = new PreSettlementRebootDevice();
			}
			else if (updateState.SeekValidUpdateFileType())
			{
				result.NextFlow = new PreSettlementSelectUpdateFile();
			}
			else
			{
				result.NextFlow = new EMVCore.TorvovanTerminal.FlowState.PreSettlement.PreSettlementCheckP2PE();
			}
			result.NextArgs = Args;
			result.Continuation = true;
			RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}
	}
}
