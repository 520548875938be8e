/*
 * Runs a chain of flow states over an EAManager session to take PIN input, then hands control to
 * the next screen or to a log-sending flow. ExecuteController starts an InputPINConnect state, and
 * every state reports back through DidReceiveResult. That method either runs result.NextFlow with
 * the same delegate and manager, or ends in CurrentFlowDidError or CurrentFlowDidFinished. Both
 * handlers branch on the FlowType held in the one shared InputPINStateArgs. Reset and error
 * prompts set m_State first, so ShowAllertMessage can decide whether to start the SendLog flow and
 * where it leads.
 */
using System;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.InputPIN;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.Others.Utility;
using System.Windows;
using System.Threading.Tasks;
using System.Device.Location;
using BelmeTia.Common;
namespace BelmeTia.Controller
{
	public class InputPINViewController : AbstractViewController
  {
		/// <summary>
		/// Where control goes once the SendLog flow ends: TopMenu calls CallBack.BackToTerminal and
		/// Logout invokes CallBack.Logout.
		/// </summary>
		public enum SendLogAfterTypes : uint
    {
			TopMenu,
			Logout
		}

		/// <summary>
		/// The prompt that is pending; ShowAllertMessage reads it to choose the send-log
		/// destination and then sets it back to Null.
		/// </summary>
		private enum InputPINState : uint
		{
			Null = 0,
			AcquiringError = 1,
			LogoutButton = 2,
			WaitLogout = 3,
			Reset = 4
		}

		private SendLogAfterTypes m_SendLogAfterType;

		/// <summary>
		/// Set when a user-confirmed send-log starts; while it is true, an error in the InputPIN
		/// flow neither prompts nor starts another send-log.
		/// </summary>
		private bool m_bIsLogSend;

		private InputPINState m_State;

		/// <summary>
		/// The state now running. DidReceiveResult clears it on every callback, so StartSendLog
		/// cancels it only when a state has been set and has not yet reported back.
		/// </summary>
		private FlowState m_LogFlowState;

		/// <summary>
		/// One args object is reused for both flows. GetLogStateArgs overwrites FlowType, and the
		/// finish and error handlers branch on it, so it must name the flow that was started last.
		/// </summary>
		private InputPINStateArgs m_LogFlowStateArgs;

		/// <summary>
		/// Session handle passed to every flow state. CloseManager closes and nulls it, and
		/// ExecuteController and StartSendLog create a new one when it is null.
		/// </summary>
		private EAManager m_TorvovanManager;

		private TransactionStateArgs m_TransactionStateArgs;

		private FlowState LogFlowState
		{
			get
			{
				return this.m_LogFlowState;
			}
		}

		private void SetLogFlowState(FlowState value)
		{
			this.m_LogFlowState = value;
		}

		private InputPINStateArgs LogFlowStateArgs
		{
			get
			{
				return this.m_LogFlowStateArgs;
			}
		}

		private void SetLogStateArgs(InputPINStateArgs value)
		{
			this.m_LogFlowStateArgs = value;
		}

		public EAManager TorvovanManager
		{
			get
			{
				return this.m_TorvovanManager;
			}
			set
			{
				this.m_TorvovanManager = value;
			}
		}

    /// <summary>
    /// Copied into the InputPIN args by GetLogStateArgs and passed unchanged to
    /// SettlementViewController.
    /// </summary>
    public TransactionStateArgs TransactionState
    {
      get
      {
        return this.m_TransactionStateArgs;
      }
      set
      {
        this.m_TransactionStateArgs = value;
      }
    }

  protected override void InitController()
  {
  }

  /// <summary>
  /// Creates a manager if none is held and starts InputPINConnect with InputPIN args, which carry
  /// TransactionState. The finally block enables the reset button even if setup or Execute throws.
  /// </summary>
  protected override void ExecuteController()
  {
    try
    {
      if (this.m_TorvovanManager == null)
      {
        this.m_TorvovanManager = new EAManager();
      }
      this.SetLogFlowState(new InputPINConnect());
      this.LogFlowState.InitWithDelegate(new FlowState.DelegateDidReceiveResult(this.DidReceiveResult), this.m_TorvovanManager, null, this.GetLogStateArgs(InputPINStateArgs.InputPINFlowType.InputPIN));
      // CancelStatus is static on FlowState, so it is shared by every flow; it is reset before
      // Execute so that a cancel left by an earlier flow does not affect this one.
      FlowState.CancelStatus = FlowState.FlowStateCancelStatus.NONE;
      this.LogFlowState.Execute();
    }
    finally
    {
      CallBack.SetResetButtonEnable(true);
    }
  }

  /// <summary>
  /// Asks the user to confirm. On OK it records Reset, so ShowAllertMessage starts a send-log that
  /// returns to the top menu. It returns true only when the user confirmed.
  /// </summary>
  protected override bool ResetProcess()
  {
    MessageBoxResult resultMessageResult = ShowMessages.ShowMessage(CoreMessage.GetMessage(1686480774), CoreMessage.GetMessage(1686480794), MessageBoxButton.OKCancel, MessageBoxImage.Question);
    if (resultMessageResult == MessageBoxResult.OK)
    {
      this.m_State = InputPINState.Reset;
                this.ShowAllertMessage(resultMessageResult);
       

    }

    return resultMessageResult == MessageBoxResult.OK;
  }

  /// <summary>
  /// Maps the pending m_State and the dialog result to a send-log start. Reset and AcquiringError
  /// need OK and set m_bIsLogSend before starting, and so does LogoutButton. WaitLogout starts
  /// regardless of the result. m_State returns to Null whichever branch ran.
  /// </summary>
  private void ShowAllertMessage(MessageBoxResult result)
  {
    switch (this.m_State)
    {
      case InputPINState.Reset:
        if ((result == MessageBoxResult.OK))
        {
          this.m_bIsLogSend = true;
          this.m_SendLogAfterType = SendLogAfterTypes.TopMenu;
          this.StartSendLog(null);
        }

        break;
      case InputPINState.LogoutButton:
        if ((result == MessageBoxResult.OK))
        {
          this.m_bIsLogSend = true;
          this.m_SendLogAfterType = SendLogAfterTypes.Logout;
          this.StartSendLog(null);
        }
        break;
      // The result is ignored here and m_bIsLogSend stays unchanged; the user has only
      // acknowledged an error.
      case InputPINState.WaitLogout:
        {
          this.m_SendLogAfterType = SendLogAfterTypes.TopMenu;
          this.StartSendLog(null);
        }

        break;
      case InputPINState.AcquiringError:
        if ((result == MessageBoxResult.OK))
        {
          this.m_bIsLogSend = true;
          this.m_SendLogAfterType = SendLogAfterTypes.TopMenu;
          this.StartSendLog(null);
        }

        break;
    }
    this.m_State = InputPINState.Null;
  }

  /// <summary>
  /// For an InputPIN failure with no send-log yet, a treated result goes straight to send-log, and
  /// an untreated one first shows an error message through the WaitLogout path. For a SendLog
  /// failure, the session is closed and control leaves by m_SendLogAfterType.
  /// </summary>
  protected override void CurrentFlowDidError(FlowState flowState)
  {
    this.m_State = InputPINState.Null;
    switch (this.LogFlowStateArgs.FlowType)
    {
      default:
        return;
      case InputPINStateArgs.InputPINFlowType.InputPIN:
        if (!this.m_bIsLogSend)
        {
          if (flowState.Result.IsTreated)
          {
            // m_SendLogAfterType is not set here, so it keeps its last value; if nothing has set
            // it, that is TopMenu, the enum's zero value.
            this.StartSendLog(null);
            return;
          }
          this.m_State = InputPINState.WaitLogout;
          ShowAllertMessage(ShowMessages.ShowMessage(CoreMessage.GetMessage(1686479959), CoreMessage.GetMessage(1686479991)));
            }
        return;

            case InputPINStateArgs.InputPINFlowType.SendLog:
                // Same steps as CloseManager: closes the session and drops the manager before
                // navigating away.
                this.m_TorvovanManager.CloseSession();
                this.m_TorvovanManager = null;
                switch (this.m_SendLogAfterType)
                {
                    default:
                        return;
                    case SendLogAfterTypes.TopMenu:
                        CallBack.BackToTerminal();
                        return;
                    case SendLogAfterTypes.Logout:
                        CallBack.Logout.Invoke();
                        return;
                }
    }
  }

  /// <summary>
  /// Dispatches on the AfterType that the finished InputPIN flow left in the args. TopMenu,
  /// PreSettlement, Sign and Receipt close the session before handing off, while Settlement keeps
  /// it open. An unmatched AfterType returns with the manager still open.
  /// </summary>
  protected override void CurrentFlowDidFinished(FlowState flowState)
  {
    switch (this.LogFlowStateArgs.FlowType)
    {
      default:
        return;
      case InputPINStateArgs.InputPINFlowType.InputPIN:

                switch (this.LogFlowStateArgs.AfterType)
                {
                    default:
                        
              
                        return;
                    case InputPINStateArgs.InputPINAfterType.TopMenu:
                        this.CloseManager();
                        CallBack.BackToTerminal();
                        
                        return;
                    case InputPINStateArgs.InputPINAfterType.PreSettlement:
                        this.CloseManager();
                        CallBack.RetryPayment();
                        return;
                    case InputPINStateArgs.InputPINAfterType.Settlement:
                        {
                            // The manager is not closed because SettlementViewController receives
                            // and reuses it.
                            this.m_TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, "2"));
                            SettlementViewController l_SettlementViewController = new SettlementViewController();
                            l_SettlementViewController.ViewType = SettlementViewController.SettlementViewTypes.IC;
                            l_SettlementViewController.TorvovanManager = this.m_TorvovanManager;
                            l_SettlementViewController.TransactionState = this.TransactionState;
                            l_SettlementViewController.Execute();
                            return;
                        }
                    case InputPINStateArgs.InputPINAfterType.Sign:
                        {
                            this.CloseManager();
                            // Sign reads the transaction from the args, which GetLogStateArgs set
                            // from TransactionState when the InputPIN flow started.
                            TransactionStateArgs l_TransactionState = this.LogFlowStateArgs.TransactionState;
                            SignViewController l_SignViewController = new SignViewController();
                            l_SignViewController.TerminalSerial = l_TransactionState.TerminalSerial;
                            l_SignViewController.Amount = l_TransactionState.Amount;
                            l_SignViewController.ReceiptNum = l_TransactionState.ReceiptNum;
                            l_SignViewController.PayId = l_TransactionState.PayId;
                            l_SignViewController.AuthMode = l_TransactionState.AuthMode;
                            // ProcessDay is held as a string in the args and converted here.
                            l_SignViewController.ProcessDay = StringUtility.ConvertToDateTime(l_TransactionState.ProcessDay);
                            l_SignViewController.TransactionState = l_TransactionState;
                            l_SignViewController.Execute();
                            return;

                        }

                    case InputPINStateArgs.InputPINAfterType.Receipt:
                        {
                            CallBack.CloseIndicator();
                            this.m_TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.DisplayText, null, null, "3"));
                            // The setting is read as seconds: "5" gives Wait(5000), so the dialog
                            // task runs up to 5000 ms and CloseMessage then dismisses it. A
                            // non-numeric value makes Int32.Parse throw. An empty value shows the
                            // dialog on this thread until the user closes it.
                            string sCloseTimeInfo = SettingsXML.Value.BasicSettings.DialogCloseTimeInformation;
                            if (!string.IsNullOrEmpty(sCloseTimeInfo))
                            {
                                Task.Run(new Action(ClickCloseMessage)).Wait((Int32.Parse(sCloseTimeInfo)) * 1000);
                                ShowMessages.CloseMessage();
                           }
                            else
                            {
                                ShowMessages.ShowMessage(CoreMessage.GetMessage(1686480332), CoreMessage.GetMessage(1686480358), MessageBoxButton.OK, MessageBoxImage.Asterisk);
                            }
                            this.CloseManager();
                            TransactionStateArgs l_TransactionState = this.LogFlowStateArgs.TransactionState;
                            ReceiptViewController l_ReceiptViewController = new ReceiptViewController();
                            l_ReceiptViewController.TerminalSerial = l_TransactionState.TerminalSerial;
                            l_ReceiptViewController.Amount = l_TransactionState.Amount;
                            l_ReceiptViewController.ReceiptNum = l_TransactionState.ReceiptNum;
                            l_ReceiptViewController.PayId = l_TransactionState.PayId;
                            l_ReceiptViewController.PayMethod = l_TransactionState.SelectedPayMethod;
                            l_ReceiptViewController.PayTimes = l_TransactionState.SelectedPayTimes;
                            l_ReceiptViewController.ProcessDay = StringUtility.ConvertToDateTime(l_TransactionState.ProcessDay);
                            l_ReceiptViewController.TransactionState = l_TransactionState;
                            l_ReceiptViewController.Execute();
                            
                            break;
                        }

                }
            break;
                // A finished send-log closes the session and then leaves by m_SendLogAfterType,
                // like the error path.
                case InputPINStateArgs.InputPINFlowType.SendLog:
                    this.CloseManager();
                    switch (this.m_SendLogAfterType)
                    {
                        default:
                            return;
                        case SendLogAfterTypes.TopMenu:
                            CallBack.BackToTerminal();
                            return;
                        case SendLogAfterTypes.Logout:
                            CallBack.Logout.Invoke();
                            return;
                    }
    }
  }

  /// <summary>
  /// Needs a non-null manager. Afterwards the field is null, so later flows must create a new
  /// EAManager.
  /// </summary>
  private void CloseManager()
  {
    this.m_TorvovanManager.CloseSession();
    this.m_TorvovanManager = null;
  }

  /// <summary>
  /// Callback for every state in a chain. A non-continuation result is an error, and a continuation
  /// with no NextFlow is the end. Otherwise the next state is started with this delegate, the same
  /// manager, the finished state's class name and NextArgs. So a chain A→B→C reports A and B here
  /// and ends when C returns no next flow.
  /// </summary>
  protected override void DidReceiveResult(FlowState flowState, FlowStateResult result)
  {
    this.SetLogFlowState(null);
    if (!(result.IsContinuation))
    {
      this.CurrentFlowDidError(flowState);
      return;
    }
    if (result.NextFlow == null)
    {
      this.CurrentFlowDidFinished(flowState);
      return;
    }
    FlowState l_FlowState = result.NextFlow;
    this.SetLogFlowState(l_FlowState.InitWithDelegate(new FlowState.DelegateDidReceiveResult(this.DidReceiveResult), this.m_TorvovanManager, (flowState == null) ? null : flowState.ClassName(), result.NextArgs));
    this.LogFlowState.Execute();
  }

  /// <summary>
  /// Cancels any running state and closes the manager's session, then starts InputPINSendLog on the
  /// same manager object. Every call here passes null, so no previous-state name is given.
  /// </summary>
  private void StartSendLog(FlowState IN_CurrentState)
  {
    if ((this.m_TorvovanManager == null))
    {
      this.m_TorvovanManager = new EAManager();
    }
    if ((this.LogFlowState != null))
    {
      this.LogFlowState.Cancel();
    }
    this.m_TorvovanManager.CloseSession();
    this.SetLogFlowState(new InputPINSendLog());
    this.LogFlowState.InitWithDelegate(new FlowState.DelegateDidReceiveResult(this.DidReceiveResult), this.m_TorvovanManager, (IN_CurrentState == null) ? null : IN_CurrentState.ClassName(), this.GetLogStateArgs(InputPINStateArgs.InputPINFlowType.SendLog));
    this.LogFlowState.Execute();
  }

  /// <summary>
  /// Returns the same args instance every time, creating it only once. InputPIN copies
  /// TransactionState in; SendLog leaves the earlier TransactionState and AfterType as they were.
  /// </summary>
  private InputPINStateArgs GetLogStateArgs(InputPINStateArgs.InputPINFlowType inpintype)
  {
    if ((this.LogFlowStateArgs == null))
    {
      this.SetLogStateArgs(new InputPINStateArgs());
    }
    this.LogFlowStateArgs.FlowType = inpintype;
    switch (this.LogFlowStateArgs.FlowType)
    {
      case InputPINStateArgs.InputPINFlowType.InputPIN:
        this.LogFlowStateArgs.TransactionState = this.TransactionState;
        break;
      case InputPINStateArgs.InputPINFlowType.SendLog:
        break;
    }
    return this.LogFlowStateArgs;
  }

        /// <summary>
        /// Static with no parameters so it fits the Action passed to Task.Run; it shows the same
        /// message as the branch without a timeout.
        /// </summary>
        private static void ClickCloseMessage()
        {
            ShowMessages.ShowMessage(CoreMessage.GetMessage(1686480332), CoreMessage.GetMessage(1686480358), MessageBoxButton.OK, MessageBoxImage.Asterisk);
        }
  }
}
