/*
 * Declares a COM interface through which managed code calls a native component, giving each member
 * a dispatch ID and marshaling arguments as integers, BSTR strings and OLE currency values. The
 * interface is imported as dual, so the runtime can reach each member either through the vtable,
 * in the order the members are declared here, or by dispatch ID through IDispatch. Members without
 * PreserveSig return the native method's retval as their int or string result, and a failing
 * HRESULT becomes a managed exception. The PreserveSig members hand back the native return value
 * unchanged.
 */
namespace OposCAT_FenradorCO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

	/// <summary>
	/// ComImport with this Guid binds the interface to the component's interface ID, so the Guid
	/// must match the native type library exactly. TypeLibType 0x1040 combines the dual and
	/// dispatchable flags, which is why both vtable and IDispatch calls work. Because vtable calls
	/// use slot positions, inserting, removing or reordering any member below shifts every later
	/// slot and breaks early-bound calls.
	/// </summary>
	[ComImport, Guid("BCD93051-B81E-11D2-AB74-0040054C3734"), TypeLibType((short)0x1040)]
	public interface IOposCAT_CO_FENRADOR_For_Setting : IOposCAT_CO_FENRADOR_EMoney_Incomplete
	{
        /// <summary>
        /// TypeLibFunc 0x40 is the hidden flag, so type-library browsers do not list this and the
        /// other SO members. InternalCall with MethodCodeType.Runtime on every member means the
        /// runtime supplies the call stub, so no member here has a managed body.
        /// </summary>
        [TypeLibFunc((short)0x40), DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SODataDummy([In] int Status);
        /// <summary>
        /// Both pData and pString are marshaled in and copied back after the call, so anything the
        /// callee writes replaces the caller's variables. A null string goes out as a null BSTR.
        /// </summary>
        [TypeLibFunc((short)0x40), DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SODirectIO([In] int EventNumber, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3), TypeLibFunc((short)0x40)]
        void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In, Out] ref int pErrorResponse);
        [DispId(4), TypeLibFunc((short)0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SOOutputComplete([In] int OutputID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short)0x40), DispId(5)]
        void SOStatusUpdate([In] int Data);
        [TypeLibFunc((short)0x40), DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int SOProcessID();

        /// <summary>
        /// For this and every other non-PreserveSig member, a failing HRESULT is thrown as an
        /// exception mapped from that HRESULT, usually COMException. Callers who need the native
        /// result code have to catch it rather than read the return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1f)]
        int CheckHealth([In] int Level);
        [DispId(0x20), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ClaimDevice([In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x22)]
        int ClearOutput();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x23)]
        int Close();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x24)]
        int DirectIO([In] int Command, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x25)]
        int Open([MarshalAs(UnmanagedType.BStr), In] string DeviceName);
        [DispId(0x26), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ReleaseDevice();
        [DispId(90), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5b)]
        int AuthorizeCompletion([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5c)]
        int AuthorizePreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5d)]
        int AuthorizeRefund([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5e)]
        int AuthorizeSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5f)]
        int AuthorizeVoid([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60)]
        int AuthorizeVoidPreSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x61)]
        int CheckCard([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x70)]
        int CreditSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x71)]
        int StartService();
        [DispId(0x72), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int PrintRetry([In] int SequenceNumber);
        [DispId(0x29), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ResetStatistics([MarshalAs(UnmanagedType.BStr), In] string StatisticsBuffer);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2a)]
        int RetrieveStatistics([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pStatisticsBuffer);
        [DispId(0x2b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int UpdateStatistics([MarshalAs(UnmanagedType.BStr), In] string StatisticsBuffer);
        [DispId(0x2e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CompareFirmwareVersion([MarshalAs(UnmanagedType.BStr), In] string FirmwareFileName, out int pResult);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2f)]
        int UpdateFirmware([MarshalAs(UnmanagedType.BStr), In] string FirmwareFileName);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x62)]
        int CashDeposit([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In] int Timeout);
        [DispId(0x63), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int LockTerminal();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(100)]
        int UnlockTerminal();

        /// <summary>
        /// This dispatch ID breaks the small-integer pattern of the IDs around it. It must still
        /// equal the type library's value, because late-bound calls locate the member only by this
        /// ID.
        /// </summary>
        [DispId(0x6004000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AccessLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x8d)]
        int ActivateService([In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pObj);
        [DispId(0x8e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AddValue([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x8f)]
        int BeginDetection([In] int Type, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x90)]
        int BeginRemoval([In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x91)]
        int CancelValue([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x92)]
        int CaptureCard();
        [DispId(0x93), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int EndDetection();
        [DispId(0x94), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int EndRemoval();
        [DispId(0x95), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int EnumerateCardServices();
        [DispId(0x97), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ReadValue([In] int SequenceNumber, [In] int Timeout);
        [DispId(0x98), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int SubtractValue([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x99)]
        int TransactionAccess([In] int Control);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x9b)]
        int UpdateKey([In, Out] ref int pData, [MarshalAs(UnmanagedType.BStr), In, Out] ref string pObj);
        [DispId(0x9c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int WriteValue([In] int SequenceNumber, [In] int Timeout);

        [DispId(0x9f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int RetrieveResultInformation([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pValue);
        [DispId(160), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int SetParameterInformation([MarshalAs(UnmanagedType.BStr), In] string Name, [MarshalAs(UnmanagedType.BStr), In] string Value);
        [DispId(0x454), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short)0x40)]
        int Reserved_001([MarshalAs(UnmanagedType.BStr), In] string Name, [In] int index, [MarshalAs(UnmanagedType.BStr), In, Out] ref string pValue);

        [DispId(1109), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int SendRequest([MarshalAs(UnmanagedType.BStr), In] string jsonStr);
        [DispId(0x7fa), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetCustomerReceiptCount([In] int mode);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x7fb)]
        int GetMerchantReceiptCount([In] int mode);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x7fc)]
        int GetCreditCompanyReceiptCount([In] int mode);
        [DispId(0x7fd), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetTenantReceiptCount([In] int mode);
        [DispId(0x7fe), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetReceiptRowid(int __MIDL__IOPOSCAT_1_110000);
        [DispId(0x7ff), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptLabel(int __MIDL__IOPOSCAT_1_110001);
        [DispId(0x800), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptValue(int __MIDL__IOPOSCAT_1_110002);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x801)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptAttr(int __MIDL__IOPOSCAT_1_110003);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x834)]
        int SalesReport([In] int seq, [In] int Timeout);
        [DispId(170), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CardHistory([In] int SequenceNumber, [In] int Timeout);
        /// <summary>
        /// This _Safecall variant omits PreserveSig. Its int result is the retval, and a failing
        /// HRESULT throws, unlike GetReceiptRowid.
        /// </summary>
        [DispId(0x80c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetReceiptRowid_Safecall([In] int index);
        [DispId(0x80d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptLabel_Safecall([In] int index);
        [DispId(0x80e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptValue_Safecall([In] int index);
        [DispId(0x80f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptAttr_Safecall([In] int index);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xbc2)]
        int RegisterCard([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xbc3)]
        int GeneratePublicKey([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xbc4)]
        int ImportKey([In] int SequenceNumber, [In] int Timeout);

        [DispId(0x457), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int RetrieveResultInformationByIndex([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int index, [MarshalAs(UnmanagedType.BStr), In, Out] ref string pValue);

        [DispId(0x8fc), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ReadMultiMedia([In] int SequenceNumber, [In] int Timeout);
        [DispId(0x8fd), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetDeviceReadDataCount(out int Count);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x8fe)]
        int GetDeviceReadDataValue(out int id, [MarshalAs(UnmanagedType.BStr), In, Out] ref string hexString);

        [DispId(0x91a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int WriteFeliCa([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x91b)]
        int ClearDeviceWriteData();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x91c)]
        int AddDeviceWriteData([In] int id, [MarshalAs(UnmanagedType.BStr), In] string hexString);

        [DispId(0x960), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CheckLastTransaction([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x961)]
        int GetLastAlarmSuccessReceipt([In] int SequenceNumber, [In] int Timeout);

        [DispId(0xc1d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetTerminalSettingInfo([In] int SequenceNumber, [In] int Timeout);
        [DispId(0xc1e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetTerminalSysInfo([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xc1f)]
        int Ping([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xc20)]
        int ChangeNetworkSettings([In] int SequenceNumber, [In] int Timeout);
        [DispId(0xc21), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetTerminalNetworkRouteInfo([In] int SequenceNumber, [In] int Timeout);
	}
}
