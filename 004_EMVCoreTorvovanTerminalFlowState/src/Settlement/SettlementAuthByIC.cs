/*
 * Declares SettlementAuthByIC, an HttpFlowState that adds no members.
 */
namespace EMVCore.TorvovanTerminal.FlowState.Settlement
{
	public class SettlementAuthByIC : HttpFlowState
	{
		public SettlementAuthByIC()
		{
		}
	}
}
