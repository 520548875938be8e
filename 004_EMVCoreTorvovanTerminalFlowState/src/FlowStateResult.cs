/*
 * Carries a flow's outcome to its result callback: LastState is copied from the flow's State when
 * a result is raised, while Continuation, Treated, NextFlow and NextArgs let the flow tell the
 * receiver how to proceed.
 */
namespace EMVCore.TorvovanTerminal.FlowState
{
	public class FlowStateResult
	{
		/// <summary>
		/// Only None and WaitResponse let the guarded Raise methods of FlowState fire; Error,
		/// Cancel, Disconnect and Timeout are the end states those methods set.
		/// </summary>
		public enum RequestState : uint
		{
			None,
			WaitResponse,
			ReceivedResponse,
			Error,
			Cancel,
			Disconnect,
			Timeout,
			Http
		}

		private FlowStateResult.RequestState lastState;

		private bool continuation;

		private bool treated;

		private FlowState nextFlow;

		private object nextArgs;

		public FlowStateResult.RequestState LastState
		{
			get
			{
				return lastState;
			}
			set
			{
				lastState = value;
			}
		}

		public bool Continuation
		{
			get
			{
				return continuation;
			}
			set
			{
				continuation = value;
			}
		}

		public bool IsContinuation
		{
			get
			{
				return Continuation;
			}
		}

		public bool Treated
		{
			get
			{
				return treated;
			}
			set
			{
				treated = value;
			}
		}

		public bool IsTreated
		{
			get
			{
				return Treated;
			}
		}

		public FlowState NextFlow
		{
			get
			{
				return nextFlow;
			}
			set
			{
				nextFlow = value;
			}
		}

		public object NextArgs
		{
			get
			{
				return nextArgs;
			}
			set
			{
				nextArgs = value;
			}
		}
	}
}
