using System;
using System.Runtime.InteropServices;

namespace torbeLix
{
	/// <summary>
	/// Dispatch interface of the pCAT web connector control, with the members the POS uses: the
	/// request settings, the X_* results of a successful Authorize, and the four calls.
	/// </summary>
	[ComImport, Guid("D4AE64C2-1C84-4759-ACF8-7894E3835F10"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
	public interface _DpCATWebConnectorActiveX
	{
		[DispId(1)] string EndPointAddress { get; set; }
		[DispId(2)] string CertficationCD { get; set; }
		[DispId(3)] string OrderID { get; set; }
		[DispId(4)] int Amount { get; set; }
		[DispId(5)] string Job { get; set; }
		[DispId(6)] int Method { get; set; }
		[DispId(7)] int PTimes { get; set; }
		[DispId(8)] string PreReceiptNum { get; set; }
		[DispId(9)] bool Receipt { get; set; }
		[DispId(10)] bool UsePayID { get; set; }
		[DispId(11)] string Opt1 { get; set; }
		[DispId(12)] string Opt2 { get; set; }
		[DispId(13)] string Opt3 { get; set; }
		[DispId(14)] string Opt4 { get; set; }
		[DispId(15)] string Opt5 { get; set; }
		[DispId(16)] string X_OrderID { get; }
		[DispId(17)] string X_ReceiptNum { get; }
		[DispId(18)] string X_RefApproved { get; }
		[DispId(19)] string X_RefForwarded { get; }
		[DispId(20)] string X_Card { get; }
		[DispId(21)] string X_Expire { get; }
		[DispId(22)] string X_CardBrand { get; }
		[DispId(23)] string X_RegistDate { get; }
		[DispId(24)] string X_AID { get; }
		[DispId(25)] string X_AC_MemberID { get; }
		[DispId(26)] string X_PayID { get; }
		[DispId(27)] string X_TermCode { get; }
		[DispId(28)] string X_Merchant { get; }
		[DispId(29)] string X_MerchantTel { get; }
		[DispId(30)] string X_ApplicationLabel { get; }
		[DispId(31)] string X_RefForwardedName { get; }
		[DispId(32)] string X_Signature { get; }
		[DispId(33)] void Init();
		[DispId(34)] void Connect();
		[DispId(35)] void Authorize();
		[DispId(36)] void Exit();
	}
}
