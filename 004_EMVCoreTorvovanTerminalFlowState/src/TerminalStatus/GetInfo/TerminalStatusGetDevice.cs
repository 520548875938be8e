/*
 * Sends ResetDevice and takes the terminal's serial number and versions from the solicited reply.
 * The reply must carry a non-empty serial, a first Version tag (the MPI version) and a second
 * Version tag (the OS version). If any one is missing or empty, the reply is ignored and the
 * timeout stays armed. The values are stored both on the shared args and in TerminalStatusInfo.
 * The flow then continues to TerminalStatusGetConfig unless the args mark the update as completed.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System;
using System.Collections.Generic;
namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.GetInfo
{
	public class TerminalStatusGetDevice : MPIFlowState
	{
		private TerminalStatusStateArgs stateArgs;

		public TerminalStatusGetDevice()
		{
		}

		private TerminalStatusStateArgs GetStateArgs()
		{
			return this.stateArgs;
		}

		private void SetStateArgs(TerminalStatusStateArgs args)
		{
			this.stateArgs = args;
		}

		public override void SolicitedResponseDidReceive(ResponseData response)
		{
			string terminalSerial;
			string mpiVersion;
			string osVersion;
			Dictionary<string, object> tlv = response.Tlv;
			// A reply without a TLV dictionary is ignored before any tag lookup.
			if (tlv == null)
			{
				return;
			}
			TLVObject serialTlv = MPIUtil.TlvObjectForDictionary(tlv, TLVTag.Interface_Device_Serial_tagber);
			if (serialTlv == null)
			{
				terminalSerial = null;
			}
			else
			{
				terminalSerial = serialTlv.Data;
			}
			if (terminalSerial == null || terminalSerial.Length == 0)
			{
				return;
			}
			TLVObject mpiVersionTlv = MPIUtil.TlvObjectForDictionary(tlv, TLVTag.Version);
			if (mpiVersionTlv == null)
			{
				mpiVersion = null;
			}
			else
			{
				mpiVersion = mpiVersionTlv.Data;
			}
			if (mpiVersion == null || mpiVersion.Length == 0)
			{
				return;
			}
			// The same Version tag is read again with occurrence index 1, so the OS version is
			// taken from the tag's second occurrence.
			TLVObject osVersionTlv = MPIUtil.TlvObjectForDictionary(tlv, TLVTag.Version, 1);
			if (osVersionTlv == null)
			{
				osVersion = null;
			}
			else
			{
				osVersion = osVersionTlv.Data;
			}
			if (osVersion == null || osVersion.Length == 0)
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
			this.GetStateArgs().TerminalSerial = terminalSerial;
			this.GetStateArgs().TerminalMPIVersion = mpiVersion;
			this.GetStateArgs().TerminalOSVersion = osVersion;
			// The state is set directly and RaiseResult is used, rather than
			// RaiseResultWithLastState as in the battery state. StoreDeviceInfo must fill Result
			// before the raise.
			base.State = FlowStateResult.RequestState.ReceivedResponse;
			this.StoreDeviceInfo();
			base.RaiseResult();
		}

		public override void Execute()
		{
			base.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
			this.SetStateArgs((TerminalStatusStateArgs)base.Args);
			base.State = FlowStateResult.RequestState.WaitResponse;
			base.TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.ResetDevice));
			base.SetTimeout(MPIConstant.MPI_TIMEOUT_RESET_DEVICE);
		}

		private void StoreDeviceInfo()
		{
			TerminalStatusInfo.SerialNo = this.GetStateArgs().TerminalSerial;
			TerminalStatusInfo.OSVer = this.GetStateArgs().TerminalOSVersion;
			TerminalStatusInfo.MPIVer = this.GetStateArgs().TerminalMPIVersion;

			// When IsCompletedUpdate is true, NextFlow is not assigned here and keeps whatever
			// Result already holds, so the config, P2PE and version checks are skipped.
			if (!this.GetStateArgs().IsCompletedUpdate)
			{
                base.Result.NextFlow = new TerminalStatusGetConfig();
			}

			base.Result.NextArgs = this.Args;
			base.Result.Continuation = true;
		}
	}
}
