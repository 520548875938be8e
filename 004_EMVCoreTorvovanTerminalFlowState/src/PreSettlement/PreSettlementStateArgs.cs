namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
	/// <summary>
	/// Shared state passed unchanged from step to step through the pre-settlement flow.
	/// </summary>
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

		/// <summary>
		/// Each field is read or written by the steps; defaults are false, null and UpdateDevice.
		/// </summary>
		private PreSettlementFlowTypes zv;
		private bool zw;
		private string zx;
		private string zy;
		private System.Collections.Generic.Dictionary<string, string> zz;
		/// <summary>
		/// Filled by the update step, keyed by file name; it must be non-null before a config file
		/// is streamed.
		/// </summary>
		private System.Collections.Generic.Dictionary<string, string> aaa;
		private bool aab;
		private string aac;
		private string aad;
		private bool aae;
		private string aaf;
		/// <summary>
		/// Created eagerly, so UpdateState is never null unless it is set to null.
		/// </summary>
		private EMVCore.TorvovanTerminal.FlowState.Common.Update.UpdateStateArgs zu = new EMVCore.TorvovanTerminal.FlowState.Common.Update.UpdateStateArgs();
		private EMVCore.TorvovanTerminal.FlowState.Common.TransactionStateArgs aag;
		public PreSettlementFlowTypes FlowType
		{
			get
			{
				return zv;
			}
			set
			{
				zv = value;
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
				return zw;
			}
			set
			{
				zw = value;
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
				return zx;
			}
			set
			{
				zx = value;
			}
		}
		public string TerminalMPIVersion
		{
			get
			{
				return zy;
			}
			set
			{
				zy = value;
			}
		}
		public System.Collections.Generic.Dictionary<string, string> TerminalConfigVersions
		{
			get
			{
				return zz;
			}
			set
			{
				zz = value;
			}
		}
		public System.Collections.Generic.Dictionary<string, string> LatestConfigVersions
		{
			get
			{
				return aaa;
			}
			set
			{
				aaa = value;
			}
		}
		public bool NeedsRKI
		{
			get
			{
				return aab;
			}
			set
			{
				aab = value;
			}
		}
		/// <summary>
		/// Read by the clock step as at least 12 hex digits.
		/// </summary>
		public string SystemTime
		{
			get
			{
				return aac;
			}
			set
			{
				aac = value;
			}
		}
		public string SystemClock
		{
			get
			{
				return aad;
			}
			set
			{
				aad = value;
			}
		}
		/// <summary>
		/// Set only after the clock command is answered.
		/// </summary>
		public bool SyncOfSystime
		{
			get
			{
				return aae;
			}
			set
			{
				aae = value;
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
				return aaf;
			}
			set
			{
				aaf = value;
			}
		}
		public EMVCore.TorvovanTerminal.FlowState.Common.Update.UpdateStateArgs UpdateState
		{
			get
			{
				return zu;
			}
			set
			{
				zu = value;
			}
		}
		public EMVCore.TorvovanTerminal.FlowState.Common.TransactionStateArgs TransactionState
		{
			get
			{
				return aag;
			}
			set
			{
				aag = value;
			}
		}
	}
}
