/*
 * Carries the state shared by the pre-settlement steps: one instance is handed from step to step
 * as Args and NextArgs, and the steps read from it or record values on it. It holds the flow type,
 * terminal and latest version data, the clock value to send, flags recorded by the steps, and
 * nested update and transaction state. Most members are plain field-backed properties.
 * HasDeletedLog and IsSyncOfSystime are read-only aliases of DeletedLog and SyncOfSystime.
 */
namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
	public class PreSettlementStateArgs
	{
		///
		/// <summary>
		/// PreSettlement処理のフローをタイプ分けします。
		/// </summary>
		/// 
		public enum PreSettlementFlowTypes : uint
		{
			///
			/// <summary>
			/// 更新の対象ファイルの中でもデバイスの更新を行います。
			/// </summary>
			/// 
			UpdateDevice = 0,
			///
			/// <summary>
			/// ログが残っている場合ログの送信を行います。
			/// </summary>
			/// 
			SendLog
		}

		private PreSettlementFlowTypes flowType;
		private bool deletedLog;
		private string terminalOSVersion;
		private string terminalMPIVersion;
		private System.Collections.Generic.Dictionary<string, string> terminalConfigVersions;
		/// <summary>
		/// PreSettlementStreamUpdateBinary stores file name to revision entries here. The field
		/// starts null, so it must be assigned before those writes or the indexer throws.
		/// </summary>
		private System.Collections.Generic.Dictionary<string, string> latestConfigVersions;
		private bool needsRKI;
		/// <summary>
		/// PreSettlementSetSysClock reads its first 12 characters as two 6-hex-digit groups.
		/// </summary>
		private string systemTime;
		private string systemClock;
		/// <summary>
		/// Set to true by PreSettlementSetSysClock once the device answers the clock command.
		/// </summary>
		private bool syncOfSystime;
		private string versionConfirmDate;
		/// <summary>
		/// Created along with the object, so UpdateState is non-null unless it is set to null.
		/// transactionState starts null, and PreSettlementSendLog reads it.
		/// </summary>
		private EMVCore.TorvovanTerminal.FlowState.Common.Update.UpdateStateArgs updateState = new EMVCore.TorvovanTerminal.FlowState.Common.Update.UpdateStateArgs();
		private EMVCore.TorvovanTerminal.FlowState.Common.TransactionStateArgs transactionState;
		public PreSettlementFlowTypes FlowType
		{
			get
			{
				return flowType;
			}
			set
			{
				flowType = value;
			}
		}
		///
		/// <summary>
		/// 履歴削除が行われます。
		/// </summary>
		/// 
		public bool DeletedLog
		{
			get
			{
				return deletedLog;
			}
			set
			{
				deletedLog = value;
			}
		}
		///
		/// <summary>
		/// 履歴削除が行われます。
		/// </summary>
		/// 
		public bool HasDeletedLog
		{
			get
			{
				return DeletedLog;
			}
		}
		public string TerminalOSVersion
		{
			get
			{
				return terminalOSVersion;
			}
			set
			{
				terminalOSVersion = value;
			}
		}
		public string TerminalMPIVersion
		{
			get
			{
				return terminalMPIVersion;
			}
			set
			{
				terminalMPIVersion = value;
			}
		}
		public System.Collections.Generic.Dictionary<string, string> TerminalConfigVersions
		{
			get
			{
				return terminalConfigVersions;
			}
			set
			{
				terminalConfigVersions = value;
			}
		}
		public System.Collections.Generic.Dictionary<string, string> LatestConfigVersions
		{
			get
			{
				return latestConfigVersions;
			}
			set
			{
				latestConfigVersions = value;
			}
		}
		public bool NeedsRKI
		{
			get
			{
				return needsRKI;
			}
			set
			{
				needsRKI = value;
			}
		}
		public string SystemTime
		{
			get
			{
				return systemTime;
			}
			set
			{
				systemTime = value;
			}
		}
		public string SystemClock
		{
			get
			{
				return systemClock;
			}
			set
			{
				systemClock = value;
			}
		}
		public bool SyncOfSystime
		{
			get
			{
				return syncOfSystime;
			}
			set
			{
				syncOfSystime = value;
			}
		}
		public bool IsSyncOfSystime
		{
			get
			{
				return SyncOfSystime;
			}
		}
		public string VersionConfirmDate
		{
			get
			{
				return versionConfirmDate;
			}
			set
			{
				versionConfirmDate = value;
			}
		}
		public EMVCore.TorvovanTerminal.FlowState.Common.Update.UpdateStateArgs UpdateState
		{
			get
			{
				return updateState;
			}
			set
			{
				updateState = value;
			}
		}
		public EMVCore.TorvovanTerminal.FlowState.Common.TransactionStateArgs TransactionState
		{
			get
			{
				return transactionState;
			}
			set
			{
				transactionState = value;
			}
		}
	}
}
