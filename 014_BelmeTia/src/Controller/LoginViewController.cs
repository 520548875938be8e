/*
 * Runs a login flow chain on an EAManager. Once the LoginGetDevice state yields a terminal serial,
 * it posts a login request and stores the response fields in static application settings.
 * StartController clears the stored profile fields, starts LoginConnect and resets CancelStatus,
 * and DidReceiveResult chains each NextFlow until one finishes or fails. The progress indicator's
 * cancel callback can set the static CancelStatus to WAIT or CANCEL. Both the finish handler and
 * the request path check that status before going on.
 */
using System;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Login;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.Others.Http;
using BelmeTia.Common;
using BelmeTia.Others.Http;
using BelmeTia.Utility;
using System.Net;
using System.Text;
using System.Windows;

namespace BelmeTia.Controller
{
	public class LoginViewController : HttpFlowState
  {
		/// <summary>
		/// Parsed response of the last login request; checkResult reads it.
		/// </summary>
		private TypeResultData m_ResultData;

		private FlowState m_LoginFlowState;

		private LoginStateArgs m_LoginFlowStateArgs;

		private string m_UserId;

		private string m_UserPass;

		public string UserId
		{
			get
			{
				return this.m_UserId;
			}
			set
			{
				this.m_UserId = value;
			}
		}

		public string UserPass
		{
			get
			{
				return this.m_UserPass;
			}
			set
			{
				this.m_UserPass = value;
			}
		}

  /// <summary>
  /// Shows a cancellable indicator and copies the credentials to PawAppDelegate before the request
  /// is built. A transport failure or a 408 status closes the indicator and shows an error, with no
  /// result callback. Otherwise the response is parsed and checked, and the result is delivered
  /// unless the user cancelled.
  /// </summary>
  private void doLoginAPIRequestWithTerminalSerial(string terminalSerial)
  {
    CallBack.ShowIndicator(CoreMessage.GetMessage(1686480891), new CallBack.CallCancelProcessingDelegate(this.CancelProcessingWhenTorvovanDisConnect));
    PawAppDelegate.UserId = this.UserId;
    PawAppDelegate.UserPass = this.UserPass;
    HttpCommunicationEx l_HttpCom = HttpCommunicationAPIUtilEx.HttpCommunicationWithAuthUserEMV(terminalSerial);
    TypeResponseData l_Result = l_HttpCom.ExecutePost();
    if (!(l_Result.Result))
    {
      CallBack.CloseIndicator();
      ShowMessages.ShowMessage(CoreMessage.GetMessage(1686480380), CoreMessage.GetMessage(1686480155));
    }
    else if (l_Result.StatusCode == HttpStatusCode.RequestTimeout)
    {
      CallBack.CloseIndicator();
            ShowMessages.ShowMessage(CoreMessage.GetMessage(1686480380), CoreMessage.GetMessage(1686480155));
    }
    else
    {
      XMLParserEx parser = new XMLParserEx();
      this.m_ResultData = parser.GetResponseData(l_Result.Contents);
      checkResult();
      // WAIT is handed to the base's CancelStatusWait before CANCEL is checked. A cancel chosen
      // during the request then skips the indicator close and the result callback.
      if (LoginViewController.CancelStatus == LoginViewController.FlowStateCancelStatus.WAIT)
      {
        this.CancelStatusWait();
      }
      if (LoginViewController.CancelStatus == FlowStateCancelStatus.CANCEL)
      {
        return;
      }
      CallBack.CloseIndicator();
     
      PawCallBack.APIResultCallback(this.m_ResultData);
    }
  }
  
  /// <summary>
  /// Splits ResultCd on '-'. An exact OK code stores only SessionId. A code with three parts whose
  /// middle part equals DEFAULT_00 stores the session and profile fields; for "a-b-c", only "b" is
  /// compared. Any other code shows the server's ErrorMessage, and the caller still passes the
  /// result on.
  /// </summary>
  private void checkResult()
  {
  
    string sResultCd = this.m_ResultData.ResultCd;
    string[] resultCode = sResultCd.Split('-');
    if (sResultCd.Equals(PawConstant.DEFAULT_RESULT_OK) || sResultCd.Equals(PawConstant.DEFAULT_RESULT_OK_NET))
    {
      EMVCore.Common.AppDelegate.SessionId = this.m_ResultData.ResultData[PawHttpDataKey.SessionID].ToString();
    } else if (resultCode.Length == 3 && resultCode[1].Equals(HttpPawConstant.DEFAULT_00)) { 
      EMVCore.Common.AppDelegate.SessionId = this.m_ResultData.ResultData[PawHttpDataKey.SessionID].ToString();
      PawAppDelegate.ShopName = this.m_ResultData.ResultData[PawHttpDataKey.ShopName].ToString();
      PawAppDelegate.UserName = this.m_ResultData.ResultData[PawHttpDataKey.UserName].ToString();
      PawAppDelegate.BranchName = this.m_ResultData.ResultData[PawHttpDataKey.BranchName].ToString();
      PawAppDelegate.Tel = this.m_ResultData.ResultData[PawHttpDataKey.Tel].ToString();
      // Any value other than FlagType.FALSE, including an empty string, counts as true.
      PawAppDelegate.AutoCharge = (!this.m_ResultData.ResultData[PawHttpDataKey.AutoCharge].ToString().Equals(FlagType.FALSE)) ? true : false;
      PawAppDelegate.PrivilegeOfAppLink = (!this.m_ResultData.ResultData[PawHttpDataKey.PrivilegeOfAppLink].ToString().Equals(FlagType.FALSE)) ? true : false;
      PawAppDelegate.PaymentType = this.m_ResultData.ResultData[PawHttpDataKey.PaymentType].ToString();
      PawAppDelegate.ProcessingTime = this.m_ResultData.ResultData[PawHttpDataKey.ProcessingTime].ToString();
      // Convert.ToString turns a null value into an empty string, so a missing TMSInfo takes the
      // else branch.
      string l_TMSInfo = System.Convert.ToString(this.m_ResultData.ResultData[PawHttpDataKey.TMSInfo]);
      if (!String.IsNullOrEmpty(l_TMSInfo))
      {
        // Decoded as Base64 to UTF-8 text and split on commas. The first field is the access key
        // and the second is TmsID, so at least two fields are needed.
        byte[] l_TMSInfoBytes = System.Convert.FromBase64String(l_TMSInfo);
        string l_TMSInfoText = System.Text.Encoding.UTF8.GetString(l_TMSInfoBytes);
        string[] l_TMSInfoDataList = l_TMSInfoText.Split(',');
        EMVCore.Common.AppDelegate.TMS_Access_Key = l_TMSInfoDataList[0];
        EMVCore.Common.AppDelegate.TmsID = l_TMSInfoDataList[1];
      }
      else
      {
        EMVCore.Common.AppDelegate.TMS_Access_Key = String.Empty; 
        EMVCore.Common.AppDelegate.TmsID = String.Empty;
      }
      PawAppDelegate.IsSendReaderLog = this.m_ResultData.ResultData[PawHttpDataKey.IsSendReaderLog].ToString();

    }
    else
    { 
        CallBack.CloseIndicator();
            
          ShowMessages.ShowMessage(this.m_ResultData.ErrorMessage, CoreMessage.GetMessage(1686480155));
    }
  }
  
  /// <summary>
  /// Clears the cached profile fields, so a failed login leaves no values from the last one. Each
  /// call creates a new EAManager and resets CancelStatus before the first state runs.
  /// </summary>
  public virtual void StartController()
  {
    PawAppDelegate.ShopName = String.Empty;
    PawAppDelegate.UserName = String.Empty;
    PawAppDelegate.BranchName = String.Empty;
    PawAppDelegate.Tel = String.Empty;
    PawAppDelegate.AutoCharge = false;
    PawAppDelegate.PrivilegeOfAppLink = false;
    PawAppDelegate.ProcessingTime = String.Empty;
    PawAppDelegate.IsSendReaderLog = String.Empty;
    EMVCore.Common.AppDelegate.SUPPORT_MAIL = PawConstant.SUPPORT_MAIL;
    
    FlowState l_FlowState = new LoginConnect();
    this.TorvovanManager = new EAManager();
    this.m_LoginFlowState = l_FlowState.InitWithDelegate(new FlowState.DelegateDidReceiveResult(this.DidReceiveResult), this.TorvovanManager, null, this.GetLoginStateArgs()
    );
    LoginViewController.CancelStatus = LoginViewController.FlowStateCancelStatus.NONE;
    this.m_LoginFlowState.Execute();
  }

  /// <summary>
  /// Same chaining as the other controllers. flowState.ClassName() is called without a null check,
  /// so flowState must be non-null.
  /// </summary>
  protected virtual void DidReceiveResult(FlowState flowState, FlowStateResult result)
  {
    this.m_LoginFlowState = null;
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
    FlowState v_NextFlowState = result.NextFlow;
    this.m_LoginFlowState = v_NextFlowState.InitWithDelegate(new FlowState.DelegateDidReceiveResult(this.DidReceiveResult), this.TorvovanManager, flowState.ClassName(), result.NextArgs);
    this.m_LoginFlowState.Execute();
  }
  
  
  /// <summary>
  /// Closes the session and drops the args, so the next GetLoginStateArgs builds a fresh object. A
  /// failure at the Http stage returns without a message; any other failure shows a generic one.
  /// </summary>
  protected virtual void CurrentFlowDidError(FlowState flowState)
    {
        this.TorvovanManager.CloseSession();
        this.m_LoginFlowStateArgs = null;
        if (flowState.Result.LastState == FlowStateResult.RequestState.Http)
        {
            
        return;
    }

            ShowMessages.ShowMessage(CoreMessage.GetMessage(1686480101), CoreMessage.GetMessage(1686480127));
  }

  protected virtual void CurrentFlowDidFinished(FlowState flowState)
  {
    if (LoginViewController.CancelStatus == LoginViewController.FlowStateCancelStatus.WAIT)
    {
      this.CancelStatusWait();
    }
    if (LoginViewController.CancelStatus == FlowStateCancelStatus.CANCEL)
    {
      return;
    }
    this.TorvovanManager.CloseSession();
    // An exact type match, so a subclass of LoginGetDevice does not trigger the request. Its args
    // must be a LoginStateArgs holding the serial.
    if (flowState.GetType() == typeof(LoginGetDevice))
    {
      var l_TerminalSerial = ((LoginStateArgs)flowState.Args).TerminalSerial;
      this.doLoginAPIRequestWithTerminalSerial(l_TerminalSerial);

    }
    this.m_LoginFlowStateArgs = null;
  }

  /// <summary>
  /// TerminalSerial is cleared on every start, so the serial read after LoginGetDevice comes only
  /// from the current run.
  /// </summary>
  private LoginStateArgs GetLoginStateArgs()
  {
    if ((this.m_LoginFlowStateArgs == null))
    {
      this.m_LoginFlowStateArgs = new LoginStateArgs();
    }
    this.m_LoginFlowStateArgs.TerminalSerial = null;
    return this.m_LoginFlowStateArgs;
  }

  /// <summary>
  /// Indicator cancel callback. CancelStatus is WAIT while the dialog is open, and OK makes it
  /// CANCEL. Any other answer restores NONE and shows the indicator again with this callback, so
  /// the user can cancel later.
  /// </summary>
  private void CancelProcessingWhenTorvovanDisConnect()
  {
    CallBack.CloseIndicator();
    LoginViewController.CancelStatus = LoginViewController.FlowStateCancelStatus.WAIT;
     
      if (ShowMessages.ShowMessage(CoreMessage.GetMessage(1686479891), CoreMessage.GetMessage(1686485520), MessageBoxButton.OKCancel) == MessageBoxResult.OK)
    {
      LoginViewController.CancelStatus = FlowStateCancelStatus.CANCEL;
      return;
    }

    LoginViewController.CancelStatus = LoginViewController.FlowStateCancelStatus.NONE;
    CallBack.ShowIndicator(CoreMessage.GetMessage(1686480891), new CallBack.CallCancelProcessingDelegate(this.CancelProcessingWhenTorvovanDisConnect));
  }
  }
}
