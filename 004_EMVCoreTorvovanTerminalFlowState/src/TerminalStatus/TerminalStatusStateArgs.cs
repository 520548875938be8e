using System;
using System.Collections.Generic;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;

namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus
{
	/// <summary>
	/// Arguments shared by all steps of one terminal status flow; each step gets the same object
	/// through Args.
	/// </summary>
	public class TerminalStatusStateArgs
	{
		public enum TerminalStatusFlowType : uint
		{
			GetDeviceInfo,
			TechnicalConformity,
			UpdateDevice,
			/// <summary>
			/// Picks the first step that the connect step starts after a successful connect.
			/// </summary>
			SendLog
		}

		// 통합단말기와의 연결을 위한 식별자
		private string terminalIdentify;
		// 현재 흐름을 나타내는 타입
		TerminalStatusFlowType flowType;
		// UpdateStateArgs에서 사용할 단말기 시리얼
		private string terminalSerial;
		// 단말기에서 수신한 OS 버전
		private string terminalOSVersion;
		// 단말기에서 수신한 MPI 버전
		private string terminalMPIVersion;
		// 단말기에 설정된 구버전 config들
		Dictionary<string, string> terminalConfigVersions;
		// 서버에 등록된 최신 config들
		Dictionary<string, string> latestConfigVersions;
		// DB에서 확인된 최신 버전이 동일하다는 내용을 만족한 날짜
		private string terminalVerConfDate;
		// RKI 필요성 여부
		private bool isNeedsRKI;
		// 통합단말기 업데이트 과정에서 필요한 정보를 가지는 객체
		UpdateStateArgs updateState = new UpdateStateArgs();
		// 통합단말기 업데이트 완료 여부
		private bool completedUpdate;

		public string TerminalIdentify
		{
			get { return terminalIdentify; }
			set { terminalIdentify = value; }
		}

		public TerminalStatusFlowType FlowType
		{
			get { return flowType; }
			set { flowType = value; }
		}

		public string TerminalSerial
		{
			get { return terminalSerial; }
			set { terminalSerial = value; }
		}

		public string TerminalOSVersion
		{
			get { return terminalOSVersion; }
			set { terminalOSVersion = value; }
		}

		public string TerminalMPIVersion
		{
			get { return terminalMPIVersion; }
			set { terminalMPIVersion = value; }
		}

		public Dictionary<string, string> TerminalConfigVersions
		{
			get { return terminalConfigVersions; }
			set { terminalConfigVersions = value; }
		}

		public Dictionary<string, string> LatestConfigVersions
		{
			get { return latestConfigVersions; }
			set { latestConfigVersions = value; }
		}

		public string VersionConfirmDate
		{
			get { return terminalVerConfDate; }
			set { terminalVerConfDate = value; }
		}

		public Boolean NeedsRKI
		{
			get { return isNeedsRKI; }
			set { isNeedsRKI = value; }
		}

		public UpdateStateArgs UpdateState
		{
			get { return updateState; }
			set { updateState = value; }
		}

		public Boolean CompletedUpdate
		{
			get { return completedUpdate; }
			set { completedUpdate = value; }
		}

		/// <summary>
		/// Read-only alias of CompletedUpdate.
		/// </summary>
		public Boolean IsCompletedUpdate
		{
			get { return CompletedUpdate; }
		}
	}
}
