namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
	/// <summary>
	/// Streams one update file to the device in chunks, one chunk per solicited response.
	/// </summary>
	public class PreSettlementStreamUpdateBinary : MPIFlowState
	{
		/// <summary>
		/// Length of the chunk last sent; the size helper sets it through ref.
		/// </summary>
		private ulong aah;
		private PreSettlementStateArgs aai;
		private byte[] aaj;
		private ulong aak;
		private ulong aal;
		public PreSettlementStreamUpdateBinary()
		{
		}
		private PreSettlementStateArgs getOwnArgs()
		{
			return aai;
		}
		private void setOwnArgs(PreSettlementStateArgs input)
		{
			aai = input;
		}
		private byte[] getUpdateData()
		{
			return aaj;
		}
		private void setUpdateData(byte[] input)
		{
			aaj = input;
		}
		private ulong getUpdateSize()
		{
			return aak;
		}
		private void setUpdateSize(ulong input)
		{
			aak = input;
		}
		private ulong getCurrentSize()
		{
			return aal;
		}
		private void setCurrentSize(ulong input)
		{
			aal = input;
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
			// Progress advances only when the device answers, so a lost reply ends in the timeout.
			setCurrentSize(getCurrentSize() + aah);
			// Uses <= so an empty file, where 0 <= 0 holds, finishes on the first response.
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
			string fJ = getOwnArgs().UpdateState.UpdateFilePath();
			getFileVersion(fJ);
			// Reads the whole file into memory; a file that is missing or cannot be opened throws
			// here.
			System.IO.FileStream fK = new System.IO.FileStream(fJ, System.IO.FileMode.Open, System.IO.FileAccess.Read);
			setUpdateData(new byte[fK.Length]);
			fK.Read(getUpdateData(), 0, getUpdateData().Length);
			fK.Close();
			setUpdateSize((ulong)getUpdateData().Length);
			streamUpdateBinary();
		}
		private void getFileVersion(string path)
		{
			// Only types at or above CONFIG carry a revision; the check depends on the enum's
			// numeric order.
			if ((uint)getOwnArgs().UpdateState.UpdateFileType < (uint)EMVCore.TorvovanTerminal.FlowState.Common.Update.UpdateStateArgs.UpdateStateUpdateFileType.Configs)
			{
				return;
			}
			if (path.Contains(i.cj(-1296120172)))
			{
				return;
			}
			System.IO.StreamReader fN = new System.IO.StreamReader(path, System.Text.Encoding.UTF8);
			while (fN.Peek() > -1)
			{
				string fO = fN.ReadLine();
				if (!fO.Contains(EMVCore.Common.MPIConstant.MPI_CONFIG_KEY_REVISION_START))
				{
					continue;
				}
				string[] fP = System.Text.RegularExpressions.Regex.Split(fO, EMVCore.Common.MPIConstant.MPI_CONFIG_SPLIT_STRING);
				// Expects text after the separator; a revision line without a separator throws
				// IndexOutOfRange.
				string fQ = fP[1];
				if (!fQ.Contains(EMVCore.Common.MPIConstant.MPI_CONFIG_KEY_REVISION_STOP))
				{
					continue;
				}
				string fR = fQ.Replace(EMVCore.Common.MPIConstant.MPI_CONFIG_KEY_REVISION_STOP, string.Empty);
				string fS = System.IO.Path.GetFileName(path);
				// A later revision line in the same file overwrites the earlier value.
				getOwnArgs().LatestConfigVersions[fS] = fR;
			}
			fN.Close();
		}
		private void streamUpdateBinary()
		{
			// Command header first, then the raw chunk, in that order; aah holds the chunk length
			// for both.
			byte[] fT = EMVCore.TorvovanTerminal.TorvovanManager.MPIUtil.StreamBinaryCommandWithBinary(getUpdateData(), getCurrentSize(), ref aah);
			this.TorvovanManager.WriteData(fT);
			State = FlowStateResult.RequestState.WaitResponse;
			byte[] fU = new byte[aah];
			System.Array.Copy((System.Array)getUpdateData(), (long)getCurrentSize(), (System.Array)fU, 0, (long)aah);
			this.TorvovanManager.WriteData(fU);
			SetTimeout(EMVCore.Common.MPIConstant.MPI_TIMEOUT_STREAM_BINARY);
		}
		private void goNextFlow()
		{
			EMVCore.TorvovanTerminal.FlowState.Common.Update.UpdateStateArgs fW;
			FlowStateResult fX;
			FlowStateResult fV = Result;
			fW = getOwnArgs().UpdateState;
			// A reboot takes priority over selecting the next file.
			if (fW.IsReboot())
			{
				fV.NextFlow = new PreSettlementRebootDevice();
			}
			else if (fW.SeekValidUpdateFileType())
			{
				fV.NextFlow = new PreSettlementSelectUpdateFile();
			}
			else
			{
				fV.NextFlow = new EMVCore.TorvovanTerminal.FlowState.PreSettlement.PreSettlementCheckP2PE();
			}
			fV.NextArgs = Args;
			fV.Continuation = true;
			RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
		}
	}
}
