/*
 * Forwards each terminal operation to a newly created view controller, configures it from the
 * arguments and starts it with Execute or StartController. The constructor first loads the
 * settings file, decrypts the framework and download URLs into PawAppDelegate, and maps two
 * EMVCore flow type keys to the same replacement type. Only the terminal status controller is kept
 * in a field, so TerminalStatus must run before UpdateTerminal or ShowTechnicalConformity.
 */
using System;
using BelmeTia.Common;
using BelmeTia.Controller;
using BelmeTia.Utility;

namespace BelmeTia.Connect
{
	public class Connect
	{
		private TerminalStatusViewController _mTerminalStatusViewController;

		public Connect ()
		{
			// Read has to come first, because the next two lines decode TermInfo values with
			// Convert.FromBase64String, which throws on null or non-Base64 text.
			SettingsXML.Read();
			PawAppDelegate.FrameworkURL = new TripleDesEx().Decryptor(Convert.FromBase64String(SettingsXML.Value.TermInfo.FrameworkURL));
			PawAppDelegate.DownloadURL = new TripleDesEx().Decryptor(Convert.FromBase64String(SettingsXML.Value.TermInfo.DownloadURL));
			// Both keys are assigned the same type through the indexer, overwriting any existing
			// entries for them.
			EMVCore.AssemblyClass.AssemblyInfo.Types["SwipeOrInsertInputPW"] = typeof(TorvovanTerminal.FlowState.SwipeOrInsert.SwipeOrInsertGetForwardEx);
			EMVCore.AssemblyClass.AssemblyInfo.Types["EMVCore.SwipeOrInsert.SwipeOrInsertSendAuth"] = typeof(TorvovanTerminal.FlowState.SwipeOrInsert.SwipeOrInsertGetForwardEx);
		}

		public void StartSettlement(ulong amount)
		{
			PreSettlementViewController controller = new PreSettlementViewController();
			controller.Amount = amount;
			controller.PreSettlementType = PreSettlementViewController.PreSettlementTypes.Settlement;
			controller.Execute();

		}

		public void StartSettlement(ulong amount, string shopSlipNo)
		{
			PreSettlementViewController controller = new PreSettlementViewController();
			controller.Amount = amount;
			controller.ShopSlipNo = shopSlipNo;
			controller.PreSettlementType = PreSettlementViewController.PreSettlementTypes.Settlement;
			controller.Execute();

		}

		/// <summary>
		/// Despite the shared name, this overload runs the Cancel path. It carries the return mode
		/// flag and receipt number instead of a slip number.
		/// </summary>
		public void StartSettlement(ulong amount, Boolean isModeReturn, string receiptNum)
		{
			PreSettlementViewController controller = new PreSettlementViewController();
			controller.Amount = amount;
			controller.PreSettlementType = PreSettlementViewController.PreSettlementTypes.Cancel;
			controller.IsModeReturn = isModeReturn;
			controller.ReceiptNum = receiptNum;
			controller.Execute();

		}

		public void StartSettlement(RecurringData data)
		{
			PreSettlementViewController controller = new PreSettlementViewController (data);
			controller.PreSettlementType = PreSettlementViewController.PreSettlementTypes.Recurring;
			controller.Execute();

		}

		public void StartSettlement(RecurringData data, string shopSlipNo)
		{
			PreSettlementViewController controller = new PreSettlementViewController (data);
			controller.PreSettlementType = PreSettlementViewController.PreSettlementTypes.Recurring;
			controller.ShopSlipNo = shopSlipNo;
			controller.Execute();

		}

		public void CommitSettlement(string amount, string receiptNum, string job)
		{
			SignViewController controller = new SignViewController();
			// A null or empty amount becomes 0. Any other text must parse as an unsigned 64-bit
			// number, so input such as "-5" or "12.5" makes UInt64.Parse throw.
			controller.Amount = string.IsNullOrEmpty(amount) ? 0 : UInt64.Parse (amount);
			controller.ReceiptNum = receiptNum;
			controller.AuthMode = job;
			controller.Execute();

		}

		public void Login(string id, string pass)
		{
			LoginViewController controller = new LoginViewController ();
			controller.UserId = id;
			controller.UserPass = pass;
			controller.StartController ();
		}

		public void InitialSetting(int job, string identifier, string termName)
		{
			InitialSettingViewController controller = new InitialSettingViewController ();
			controller.Job = job;
			controller.Identifier = identifier;
			controller.TermName = termName;
			controller.StartController ();
		}

		public void ChangePassword(string oldPass, string newPass)
		{
			PasswordViewController controller = new PasswordViewController();
			controller.CallLoginWithPassword(oldPass, newPass);
		}

		public void TerminalStatus()
		{
			// Each call replaces the stored controller, so later updates go to the most recent
			// one.
			_mTerminalStatusViewController = new TerminalStatusViewController ();
			_mTerminalStatusViewController.Execute ();
		}

		public void UpdateTerminal()
		{
			// Uses the controller stored by TerminalStatus. Before that call the field is null,
			// and this line throws a NullReferenceException.
			_mTerminalStatusViewController.UpdateTerminal ();
		}

		public void ShowTechnicalConformity()
		{
			_mTerminalStatusViewController.ShowTechnicalConformity ();
		}
	}
}
