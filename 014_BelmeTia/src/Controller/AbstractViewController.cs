/*
 * Base for view controllers whose Execute runs a fixed sequence: disable the reset button,
 * register ResetProcess as the reset handler, then call InitController and ExecuteController in
 * that order. The flow hooks do nothing unless overridden.
 */
namespace BelmeTia.Controller
{
	using System;
	using EMVCore.Common;
	using EMVCore.TorvovanTerminal;
	using EMVCore.TorvovanTerminal.FlowState;

	public abstract class AbstractViewController : IController
	{
		protected AbstractViewController()
		{

		}

        protected virtual void InitController()
		{

		}

        protected virtual void CurrentFlowDidError(EMVCore.TorvovanTerminal.FlowState.FlowState flowState)
		{

		}

        protected virtual void CurrentFlowDidFinished(EMVCore.TorvovanTerminal.FlowState.FlowState flowState)
		{

		}

		protected virtual void DidReceiveResult(EMVCore.TorvovanTerminal.FlowState.FlowState flowState, EMVCore.TorvovanTerminal.FlowState.FlowStateResult result)
		{

		}

		protected abstract void ExecuteController();

		protected virtual Boolean ResetProcess()
		{
			return false;
		}

		public virtual void Execute()
		{
			CallBack.SetResetButtonEnable(false);
			// Registers this instance's ResetProcess, so a subclass override decides what a reset
			// does.
			CallBack.SetResetProcessing(ResetProcess);

			this.InitController ();

			this.ExecuteController ();
		}
	}
}
