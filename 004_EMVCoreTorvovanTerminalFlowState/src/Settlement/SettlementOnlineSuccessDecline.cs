/*
 * Settlement step for an online success followed by a decline: an HttpFlowState subclass with only
 * a default constructor, so HttpFlowState supplies all its behaviour.
 */
using EMVCore.AssemblyClass;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.LanSetting;
using EMVCore.TorvovanTerminal.FlowState.Common.Login;
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;
using EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert;
using EMVCore.Shift;
using EMVCore.Trace;
namespace EMVCore.TorvovanTerminal.FlowState.Settlement
{
	public class SettlementOnlineSuccessDecline : HttpFlowState
	{
		public SettlementOnlineSuccessDecline()
		{
		}
	}
}
