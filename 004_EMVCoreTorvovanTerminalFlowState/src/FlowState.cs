/*
 * Base class for one step of a terminal flow. A caller builds a subclass, calls InitWithDelegate
 * with a result callback, the device manager, the previous flow's name and the arguments, then
 * calls Execute. Results go out through the callback. The guarded Raise methods fire only from
 * None or WaitResponse and then set an end state, so a later cancel, error, disconnect or timeout
 * is ignored. A timer can raise a timeout, and a disconnect of the manager's serial port raises a
 * disconnect. A static cancel status suppresses timeouts while a cancel is pending.
 */
using System;
using System.Timers;
using System.Windows;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState
{
	public class FlowState
	{
		public enum FlowStateCancelStatus
		{
			NONE,
			WAIT,
			CANCEL
		}

		public delegate void DelegateDidReceiveResult(FlowState flowState, FlowStateResult result);

		private FlowState.DelegateDidReceiveResult didReceiveResult;

		private Timer timer;

		private object args;

		private FlowStateResult result;

		private FlowStateResult.RequestState state;

		private string prevFlowName;

		private EAManager torvovanManager;

		/// <summary>
		/// Static, so one value is shared by every flow instance and thread; any value other than
		/// NONE blocks RaiseTimeout.
		/// </summary>
		private static FlowState.FlowStateCancelStatus cancelStatus;

		public object Args
		{
			get
			{
				return args;
			}
			set
			{
				args = value;
			}
		}

		public FlowStateResult Result
		{
			get
			{
				return result;
			}
			set
			{
				result = value;
			}
		}

		public FlowStateResult.RequestState State
		{
			get
			{
				return state;
			}
			set
			{
				state = value;
			}
		}

		public string PrevFlowName
		{
			get
			{
				return prevFlowName;
			}
			set
			{
				prevFlowName = value;
			}
		}

		public EAManager TorvovanManager
		{
			get
			{
				return torvovanManager;
			}
			set
			{
				torvovanManager = value;
			}
		}

		public static FlowState.FlowStateCancelStatus CancelStatus
		{
			get
			{
				return cancelStatus;
			}
			set
			{
				cancelStatus = value;
			}
		}

		/// <summary>
		/// Disconnects of ports other than the manager's port are ignored.
		/// </summary>
		public void AccessoryDidDisConnect(System.IO.Ports.SerialPort port)
		{
			if (port.PortName.Equals(this.TorvovanManager.PortName))
			{
				RaiseDisconnect();
			}
		}

		public virtual void Execute()
		{
		}

		public string ClassName()
		{
			return GetType().Name;
		}

		private void Initialize(FlowState.DelegateDidReceiveResult method, EAManager manager, string flowName)
		{
			State = FlowStateResult.RequestState.None;
			Result = new FlowStateResult();
			TorvovanManager = manager;
			PrevFlowName = flowName;
			didReceiveResult = method;
			// Hooks this flow's disconnect handler into the manager, so losing the port ends the
			// flow with a Disconnect result.
			TorvovanManager.SetAccessoryDidDisConnect(AccessoryDidDisConnect);
		}

		public virtual FlowState InitWithDelegate(FlowState.DelegateDidReceiveResult method, EAManager manager, string strFlowName, object objArgs)
		{
			Initialize(method, manager, strFlowName);
			Args = objArgs;
			return this;
		}

		public void RaiseResultWithLastState(FlowStateResult.RequestState lastState)
		{
			State = lastState;
			RaiseResult();
		}

		/// <summary>
		/// Copies State into the result before the callback so the receiver sees how the flow
		/// ended; no state guard applies here.
		/// </summary>
		public virtual void RaiseResult()
		{
			Result.LastState = State;
			didReceiveResult(this, Result);
		}

		public void Cancel()
		{
			RaiseCancel();
		}

		public bool CanRaiseCancel()
		{
			return State == FlowStateResult.RequestState.None || State == FlowStateResult.RequestState.WaitResponse;
		}

		public virtual void RaiseCancel()
		{
			if (!CanRaiseCancel())
			{
				return;
			}
			RaiseResultWithLastState(FlowStateResult.RequestState.Cancel);
		}

		private bool CanRaiseError()
		{
			return State == FlowStateResult.RequestState.None || State == FlowStateResult.RequestState.WaitResponse;
		}

		public virtual void RaiseError()
		{
			if (!CanRaiseError())
			{
				return;
			}
			RaiseResultWithLastState(FlowStateResult.RequestState.Error);
		}

		private bool CanRaiseDisconnect()
		{
			return State == FlowStateResult.RequestState.None || State == FlowStateResult.RequestState.WaitResponse;
		}

		public virtual void RaiseDisconnect()
		{
			if (!CanRaiseDisconnect())
			{
				return;
			}
			RaiseResultWithLastState(FlowStateResult.RequestState.Disconnect);
		}

		private bool CanRaiseTimeout()
		{
			return (State == FlowStateResult.RequestState.None || State == FlowStateResult.RequestState.WaitResponse) && CancelStatus == FlowState.FlowStateCancelStatus.NONE;
		}

		public virtual void RaiseTimeout()
		{
			if (!CanRaiseTimeout())
			{
				return;
			}
			RaiseResultWithLastState(FlowStateResult.RequestState.Timeout);
		}

		/// <summary>
		/// The value is taken as milliseconds and truncated, e.g. 1500.9 becomes 1500; 0 only
		/// clears the running timer. Any earlier timer is stopped first, so only one is live.
		/// </summary>
		public void SetTimeout(float timeout)
		{
			CancelTimeout();
			if (timeout == 0f)
			{
				return;
			}
			timer = new Timer();
			timer.Elapsed += OnTimerElapsed;
			timer.Interval = (int)timeout;
			timer.Start();
		}

		public void CancelTimeout()
		{
			if (timer != null)
			{
				timer.Elapsed -= OnTimerElapsed;
				timer.Stop();
			}
		}

		/// <summary>
		/// System.Timers.Timer raises Elapsed on a thread-pool thread, so the timeout result and
		/// callback run off the UI thread; detaching and stopping here makes the auto-resetting
		/// timer fire only once.
		/// </summary>
		private void OnTimerElapsed(object sender, ElapsedEventArgs e)
		{
			if (timer != null)
			{
				timer.Elapsed -= OnTimerElapsed;
				timer.Stop();
			}
			RaiseTimeout();
		}

		/// <summary>
		/// Blocks the calling thread, polling every 100 ms, until another thread moves CancelStatus
		/// away from WAIT.
		/// </summary>
		public void CancelStatusWait()
		{
			while (CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
			{
				System.Threading.Thread.Sleep(100);
			}
		}
	}
}
