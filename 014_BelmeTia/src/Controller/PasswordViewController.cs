/*
 * Posts a password-change request, updates the stored session and profile fields when the result
 * code shows success, and passes the parsed result to PawCallBack.APIResultCallback; on a
 * transport failure or a 408 status it shows an error and makes no callback.
 */
using System;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.TorvovanManager;
using BelmeTia.Common;
using BelmeTia.Others.Http;
using BelmeTia.Utility;
using System.Net;
using System.Text;

namespace BelmeTia.Controller
{
	public class PasswordViewController : HttpFlowState
  {
		private TypeResultData m_ResultData;

		/// <summary>
		/// The old and new passwords go straight to the request builder, and no indicator is shown
		/// here. Any parsed response reaches APIResultCallback, whether or not checkResult matched.
		/// </summary>
		public void CallLoginWithPassword(string oldPass, string newPass)
  {
    
    HttpCommunicationEx l_HttpCom = HttpCommunicationAPIUtilEx.HttpCommunicationWithPasswordChangeEMV(oldPass, newPass);

    EMVCore.TorvovanTerminal.Others.Http.TypeResponseData l_Result = l_HttpCom.ExecutePost();
    if (!(l_Result.Result))
    {
      ShowMessages.ShowMessage(CoreMessage.GetMessage(1686485556), CoreMessage.GetMessage(1686485585));
    }
    else if (l_Result.StatusCode == HttpStatusCode.RequestTimeout)
    {
      ShowMessages.ShowMessage(CoreMessage.GetMessage(1686485556), CoreMessage.GetMessage(1686485585));
    }
    else
    {
      XMLParserEx parser = new XMLParserEx();
      this.m_ResultData = parser.GetResponseData(l_Result.Contents);
      this.checkResult();
      
      PawCallBack.APIResultCallback(this.m_ResultData);
    }
  }
  
  /// <summary>
  /// Only a code with three parts whose middle part equals DEFAULT_00 updates anything. Other codes
  /// leave the stored values unchanged and show no message. ShopName is not refreshed here, unlike
  /// in the login path.
  /// </summary>
  private void checkResult()
  {
    string sResultCd = this.m_ResultData.ResultCd;
    string[] resultCode = sResultCd.Split('-');
    if (resultCode.Length == 3 && resultCode[1].Equals(HttpPawConstant.DEFAULT_00) )
    {
      EMVCore.Common.AppDelegate.SessionId = this.m_ResultData.ResultData[PawHttpDataKey.SessionID].ToString();
      PawAppDelegate.UserName = this.m_ResultData.ResultData[PawHttpDataKey.UserName].ToString();
      PawAppDelegate.BranchName = this.m_ResultData.ResultData[PawHttpDataKey.BranchName].ToString();
      PawAppDelegate.Tel = this.m_ResultData.ResultData[PawHttpDataKey.Tel].ToString();
      PawAppDelegate.AutoCharge = (!this.m_ResultData.ResultData[PawHttpDataKey.AutoCharge].ToString().Equals(FlagType.FALSE)) ? true : false;
      PawAppDelegate.PrivilegeOfAppLink = (!this.m_ResultData.ResultData[PawHttpDataKey.PrivilegeOfAppLink].ToString().Equals(FlagType.FALSE)) ? true : false;
      PawAppDelegate.PaymentType = this.m_ResultData.ResultData[PawHttpDataKey.PaymentType].ToString();
      PawAppDelegate.ProcessingTime = this.m_ResultData.ResultData[PawHttpDataKey.ProcessingTime].ToString();
      // ToString is called directly, so the response must contain a TMSInfo entry with a non-null
      // value.
      string l_TMSInfo = this.m_ResultData.ResultData[PawHttpDataKey.TMSInfo].ToString();
      if (!String.IsNullOrEmpty(l_TMSInfo))
      {
        // Same decoding as at login: Base64 to UTF-8, split on commas, with the key first and
        // TmsID second, so two fields are needed.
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
    
  }
  
  /// <summary>
  /// Same cancel pattern as at login: WAIT while asking, CANCEL on OK, otherwise NONE and the
  /// indicator is shown again with this callback.
  /// </summary>
  private void CancelProcessingWhenTorvovanDisConnect()
  {
    CallBack.CloseIndicator();
    PasswordViewController.CancelStatus = PasswordViewController.FlowStateCancelStatus.WAIT;
      if(ShowMessages.ShowMessage(CoreMessage.GetMessage(1686479891), CoreMessage.GetMessage(1686485520), System.Windows.MessageBoxButton.OKCancel) == System.Windows.MessageBoxResult.OK)
    {
      PasswordViewController.CancelStatus = PasswordViewController.FlowStateCancelStatus.CANCEL;
      return;
    }
    PasswordViewController.CancelStatus = PasswordViewController.FlowStateCancelStatus.NONE;
    CallBack.ShowIndicator(CoreMessage.GetMessage(1686480891), new CallBack.CallCancelProcessingDelegate(this.CancelProcessingWhenTorvovanDisConnect));
  }
  }
}
