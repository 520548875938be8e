/*
 * Connects to the terminal as the first step of a terminal-status flow and, once it is connected,
 * picks the next step from the flow type in the shared arguments. Execute shows a cancellable
 * indicator, chooses the device, opens a session and starts one overall timeout. If opening fails,
 * the retry timer calls Execute again until the timeout timer has stopped. Success arrives as an
 * unsolicited device-connected response, which stops both timers and raises the result. A timeout
 * while still waiting asks the user whether to retry, and the indicator's cancel action runs
 * cancelProcessing, which uses the shared CancelStatus to hold back responses while its dialog is
 * open.
 */
#define Debug
using System;
using System.Diagnostics;
using System.Resources;

using System.Windows;
using System.Windows.Threading;
using System.Timers;
using System.Threading.Tasks;
using System.Threading;

using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Generator;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;
using EMVCore.TorvovanTerminal.FlowState.Connect;

namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus
{
	public class TerminalStatusConnect : MPIFlowState
	{
		/// <summary>
		/// Retry timer: each elapse is one more Execute attempt, spaced by MPI_CONNECT_INTERVAL.
		/// </summary>
		private System.Timers.Timer timerConnect = new System.Timers.Timer();
		/// <summary>
		/// Overall connect window: retries run only while it is enabled, and if it elapses while
		/// the state is still waiting, the connection has failed.
		/// </summary>
		private System.Timers.Timer timerTimeoutConnect = new System.Timers.Timer();
		private TerminalStatusStateArgs terminalStatusStateArgs;

		public TerminalStatusConnect()
		{
			// Both timers fire once; the retry timer is re-armed only when OpenSession fails, and
			// the timeout timer by startConnectTimeout, or while the Bluetooth worker is busy.
			timerConnect.AutoReset = false;
			timerConnect.Elapsed += new ElapsedEventHandler(ConnectStatus);
			timerTimeoutConnect.AutoReset = false;
			timerTimeoutConnect.Elapsed += new ElapsedEventHandler(TimeoutConnectStatus);
			timerConnect.Interval = MPIConstant.MPI_CONNECT_INTERVAL;
		}

		private TerminalStatusStateArgs getTerminalStatusStateArgs()
		{
			return terminalStatusStateArgs;
		}

		private void setTerminalStatusStateArgs(TerminalStatusStateArgs args)
		{
			terminalStatusStateArgs = args;
		}

		private void ConnectStatus(object source, ElapsedEventArgs ea)
		{
			// While the Bluetooth worker is busy this attempt is skipped; the timer has already
			// stopped because AutoReset is false.
			if (EAManager.WokerBluetooth.IsBusy)
			{
				return;
			}

			((System.Timers.Timer)source).Enabled = false;

			// A disabled timeout timer means the connect window has ended by timeout, response or
			// cancel, so no further attempt is made.
			if (!timerTimeoutConnect.Enabled)
			{
				return;
			}

			this.Execute();
		}

		private void TimeoutConnectStatus(object source, ElapsedEventArgs ea)
		{
			if (EAManager.WokerBluetooth.IsBusy)
			{
				// Puts off the timeout decision by one connect interval, not by the full connect
				// timeout.
				this.timerTimeoutConnect.Interval = MPIConstant.MPI_CONNECT_INTERVAL;
				this.timerTimeoutConnect.Enabled = true;
				return;
			}

			cancelTimeoutConnect();

			// If the connect response has already arrived or the state has moved on, the expired
			// timeout is ignored.
			if (this.State != FlowStateResult.RequestState.WaitResponse)
			{
				return;
			}

			CallBack.CloseIndicator();
			// The retry dialog waits for the user's answer, so it runs on a task-pool thread and
			// this timer callback returns at once.
			Task.Factory.StartNew(() => dialogBatteryStatusDisconnect());
		}

		public override void UnSolicitedResponseDidReceive(ResponseData response)
		{
			// Only responses that report the device as connected complete this step; others are
			// dropped and the timers keep running.
			if (!MPIUtil.IsDeviceConnected(response))
			{
				return;
			}

			this.receiveConnectStatus();
		}

		public override void Execute()
		{
			// A cancel in progress (WAIT) or finished (CANCEL) stops both the first run and
			// timer-driven retries.
			if (FlowState.CancelStatus != FlowState.FlowStateCancelStatus.NONE)
			{
				return;
			}

			// The connect result arrives unsolicited, not as a reply to a command, so the manager
			// is set to expect that kind of response.
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Unsolicited;

			this.setTerminalStatusStateArgs((TerminalStatusStateArgs)Args);

			if ((this.getTerminalStatusStateArgs().UpdateState != null) && (this.getTerminalStatusStateArgs().UpdateState.IsReconnect))
			{
				CallBack.ShowIndicator(String.Format(CoreMessage.GetMessage(CoreMessageDefinitions.APP_CONNECTING_TERMINAL_SERIAL), getTerminalStatusStateArgs().UpdateState.DisplayedText), this.cancelProcessing);
			}
			else
			{
				CallBack.ShowIndicator(CoreMessage.GetMessage(CoreMessageDefinitions.APP_FAILED_UPDATE_TERMINAL_CONNECTION), this.cancelProcessing);
			}

			if (this.getTerminalStatusStateArgs().TerminalIdentify != null)
			{
				this.TorvovanManager.PriorityDeviceIdentify = this.getTerminalStatusStateArgs().TerminalIdentify;
			}

			if (this.getTerminalStatusStateArgs().UpdateState == null ||
				(this.getTerminalStatusStateArgs().UpdateState != null && !this.getTerminalStatusStateArgs().UpdateState.IsReconnect))
			{
				// For a fresh connection a device must be selectable or already preset; with
				// neither, the flow ends at once as Disconnect.
				if (!this.TorvovanManager.SelectPriorityDevice(false) && (this.TorvovanManager.PriorityDeviceIdentify == null))
				{
					this.getTerminalStatusStateArgs().TerminalIdentify = null;
					this.State = FlowStateResult.RequestState.Disconnect;
					this.RaiseResult();
					return;
				}
			}

			// Only the first run arms the overall timeout; retries arrive with State already
			// WaitResponse, so each attempt does not extend the window.
			if (this.State == FlowStateResult.RequestState.None)
			{
				this.getTerminalStatusStateArgs().TerminalIdentify = this.TorvovanManager.PriorityDeviceIdentify;

				this.State = FlowStateResult.RequestState.WaitResponse;

				this.startConnectTimeout();
			}

			// A successful open waits for the unsolicited connected response; a failed one is
			// retried after one connect interval.
			if (!this.TorvovanManager.OpenSession())
			{
				this.timerConnect.Enabled = true;
			}
		}

		public override void RaiseDisconnect()
		{
			// Clears the reconnect flag so that Execute and nextState treat a later connect as a
			// fresh one.
			if (this.getTerminalStatusStateArgs().UpdateState != null)
			{
				this.getTerminalStatusStateArgs().UpdateState.Reconnect = false;
			}

			base.RaiseDisconnect();
		}

		private void dialogBatteryStatusDisconnect(MessageBoxResult result)
		{
			// The connect attempt is over either way, so unsolicited responses are no longer
			// expected.
			this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.None;
			this.State = FlowStateResult.RequestState.ReceivedResponse;

			// Cancel marks the result as handled and ends the flow. OK sets this same instance as
			// the next flow, so the connect is tried again with the same arguments.
			if (result == MessageBoxResult.Cancel)
			{
				this.Result.Treated = true;

				if (this.getTerminalStatusStateArgs().UpdateState != null)
				{
					this.getTerminalStatusStateArgs().UpdateState.Reconnect = false;
				}
			}
			else
			{
				this.Result.NextFlow = this;
			}

			this.Result.NextArgs = this.Args;
			this.Result.Continuation = true;

			this.RaiseResult();
		}

		private void nextState()
		{
			// Example for UpdateDevice: a fresh connection goes to DeleteLog, which leads on to
			// CheckBattery and then SelectUpdateFile. A reconnect resumes at file selection,
			// config check or RKI, whichever is still outstanding, and sets no next flow when
			// nothing is left.
			switch (this.getTerminalStatusStateArgs().FlowType)
			{
				case TerminalStatusStateArgs.TerminalStatusFlowType.GetDeviceInfo:
					this.Result.NextFlow = new GetInfo.TerminalStatusGetBattery();
					break;
				case TerminalStatusStateArgs.TerminalStatusFlowType.TechnicalConformity:
					this.Result.NextFlow = new TechnicalConformity.TerminalStatusSelectTechnicalConformityFile();
					break;
				case TerminalStatusStateArgs.TerminalStatusFlowType.UpdateDevice:
					UpdateStateArgs state = this.getTerminalStatusStateArgs().UpdateState;

					if (!state.IsReconnect)
					{
						this.Result.NextFlow = new Update.TerminalStatusDeleteLog();
					}
					else if (!state.IsAllUpdated())
					{
						this.Result.NextFlow = new Update.TerminalStatusSelectUpdateFile();
					}
					else if (!state.IsReconfirmConfig)
					{
						this.Result.NextFlow = new Update.TerminalStatusCheckConfig();
					}
					else if (this.getTerminalStatusStateArgs().NeedsRKI)
					{
						this.Result.NextFlow = new Update.TerminalStatusRKI();
					}

					// Reset after the choice, so the reconnect branches apply to one connection
					// only.
					state.Reconnect = false;
					
					break;
				case TerminalStatusStateArgs.TerminalStatusFlowType.SendLog:
					this.Result.NextFlow = new Update.TerminalStatusSendLog();
					break;
			}

			this.Result.NextArgs = this.Args;

			this.Result.Continuation = true;
		}

		private void receiveConnectStatus()
		{
			cancelTimeoutConnect();

			this.CancelTimeout();

			// If the user's cancel dialog is open, this waits for it before deciding; a confirmed
			// cancel then drops the response.
			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
			{
				this.CancelStatusWait();
			}

			if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
			{
				return;
			}

			this.State = FlowStateResult.RequestState.ReceivedResponse;

			nextState();

			this.RaiseResult();
		}

		private void startConnectTimeout()
		{
			Double timeoutInterval = 0;

			if ((getTerminalStatusStateArgs().UpdateState != null) && (getTerminalStatusStateArgs().UpdateState.IsReconnect))
			{
				timeoutInterval = MPIConstant.MPI_TIMEOUT_RECONNECT;
			}
			else
			{
				timeoutInterval = MPIConstant.MPI_TIMEOUT_CONNECT;
			}

			this.timerTimeoutConnect.Interval = timeoutInterval;
			this.timerTimeoutConnect.Enabled = true;
		}

		private void cancelTimeoutConnect()
		{
			this.timerConnect.Enabled = false;
			this.timerTimeoutConnect.Enabled = false;
		}

		private void cancelProcessing()
		{
			// WAIT makes responses that arrive while the dialog is open wait in CancelStatusWait;
			// the connect timers are stopped so no retry or timeout fires meanwhile.
			FlowState.CancelStatus = FlowState.FlowStateCancelStatus.WAIT;
			this.cancelTimeoutConnect();
			this.CancelTimeout();

			CallBack.CloseIndicator();

			if (ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessageDefinitions.APP_FAILED_UPDATE_TERMINAL_CONNECTION),
				CoreMessage.GetMessage(CoreMessageDefinitions.APP_PROCESSING_A_CANCEL), MessageBoxButton.OKCancel) == MessageBoxResult.OK)
			{
				// CANCEL is set before the session closes, so later callbacks and Execute calls
				// return without acting.
				FlowState.CancelStatus = FlowState.FlowStateCancelStatus.CANCEL;

				this.TorvovanManager.CloseSession();
				CallBack.ConfirmCardReaderInfo();
			}
			else
			{
				FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;

				// Declining resumes waiting: if the terminal is still not connected, a fresh
				// timeout window and a retry are started.
				if (!this.TorvovanManager.IsConnected())
				{
					this.startConnectTimeout();
					this.timerConnect.Enabled = true;
				}
			}
		}

		private void dialogBatteryStatusDisconnect()
		{
			this.dialogBatteryStatusDisconnect(ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessageDefinitions.ERROR_POSSIBLE_PROBLEM),
				CoreMessage.GetMessage(CoreMessageDefinitions.APP_CHECK_CONNECT_TERMINAL_BATTERY), MessageBoxButton.OKCancel));
		}
	}
}
