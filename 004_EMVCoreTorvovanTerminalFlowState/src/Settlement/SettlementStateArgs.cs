/*
 * Carries settlement data between flow steps: the kind of flow (IC, MS or SendLog), what follows
 * the settlement, an optional delay message and its title, and the shared transaction state.
 */
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert;
using EMVCore.Util;
namespace EMVCore.TorvovanTerminal.FlowState.Settlement
{
	public class SettlementStateArgs
	{
		public enum SettlementFlowType : uint
		{
			IC,
			MS,
			SendLog
		}
		public enum SettlementAfterType : uint
		{
			TopMenu,
			PreSettlement,
			Sign,
			Receipt
		}
		private SettlementStateArgs.SettlementFlowType _FlowType;
		private SettlementStateArgs.SettlementAfterType _AfterType;
		private string _DelayMessageTitle;
		private string _DelayMessage;
		/// <summary>
		/// SettlementContinueTransaction reads the Auth TLV from this object and writes
		/// SecondACTag, SecondAC and NeedsSign into it. SettlementSendLog reads the terminal serial
		/// and identity from it.
		/// </summary>
		private TransactionStateArgs _TransactionState;
		public SettlementStateArgs()
		{
		}
		public SettlementStateArgs.SettlementFlowType FlowType
		{
			get
			{
				return this._FlowType;
			}
			set
			{
				this._FlowType = value;
			}
		}
		public SettlementStateArgs.SettlementAfterType AfterType
		{
			get
			{
				return this._AfterType;
			}
			set
			{
				this._AfterType = value;
			}
		}
		public string DelayMessageTitle
		{
			get
			{
				return this._DelayMessageTitle;
			}
			set
			{
				this._DelayMessageTitle = value;
			}
		}
		public string DelayMessage
		{
			get
			{
				return this._DelayMessage;
			}
			set
			{
				this._DelayMessage = value;
			}
		}
		public TransactionStateArgs TransactionState
		{
			get
			{
				return this._TransactionState;
			}
			set
			{
				this._TransactionState = value;
			}
		}
	}
}
