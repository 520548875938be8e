/*
 * Connects managed code to a COM control for this device class in both directions. Calls go out
 * through IOPOSCAT, a ComImport interface whose members the runtime binds to the COM object, with
 * strings sent as BSTRs and money amounts as OLE currency. Events come back through
 * _IOPOSCATEvents_SinkHelper, which the COM side calls through _IOPOSCATEvents and which hands
 * each call to a matching delegate field if one is set. The two types share no state. A helper's
 * delegate fields must be filled before events arrive, because a call that finds its field null
 * does nothing.
 */
namespace OposCAT_SO {
    /// <summary>
    /// Receives event calls and forwards each one to its own public delegate field. Only code in
    /// the same assembly can create it, through the internal constructor, so handlers are attached
    /// after construction rather than passed in. The fields are plain public fields, so assigning
    /// with = replaces any handler already there, while += builds a multicast delegate.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _IOPOSCATEvents_SinkHelper : _IOPOSCATEvents {
        /// <summary>
        /// Handler for DirectIOEvent. If several handlers are combined, each one receives the pData
        /// and pString left by the one before it, and the caller sees what the last handler wrote.
        /// </summary>
        public _IOPOSCATEvents_DirectIOEventEventHandler m_DirectIOEventDelegate;
        /// <summary>
        /// Handler for ErrorEvent. A write to pErrorResponse inside the handler is what the caller
        /// reads back.
        /// </summary>
        public _IOPOSCATEvents_ErrorEventEventHandler m_ErrorEventDelegate;
        /// <summary>
        /// This field and the next two hold handlers for the events that carry one int and return
        /// nothing. A null field means the event is ignored.
        /// </summary>
        public _IOPOSCATEvents_OutputCompleteEventEventHandler m_OutputCompleteEventDelegate;
        public _IOPOSCATEvents_StatusUpdateEventEventHandler m_StatusUpdateEventDelegate;
        public _IOPOSCATEvents_ContinueEventEventHandler m_ContinueEventDelegate;
        /// <summary>
        /// Set to 0 in the constructor. No member of this class reads or changes it afterwards, so
        /// any other value comes from code outside the class.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// When no handler is set, pData and pString are left as the caller passed them, so the
        /// caller reads back its own values. Example: a call with pData 5 and no handler returns
        /// with pData still 5.
        /// </summary>
        public void DirectIOEvent(int EventNumber, ref int pData, ref string pString) {
            if(m_DirectIOEventDelegate != null) {
                m_DirectIOEventDelegate(EventNumber, ref pData, ref pString);
                return;
            }
        }
        /// <summary>
        /// With no handler set, pErrorResponse comes back unchanged, so the caller gets the same
        /// response value it passed in.
        /// </summary>
        public void ErrorEvent(int ResultCode, int ResultCodeExtended, int ErrorLocus, ref int pErrorResponse) {
            if(m_ErrorEventDelegate != null) {
                m_ErrorEventDelegate(ResultCode, ResultCodeExtended, ErrorLocus, ref pErrorResponse);
                return;
            }
        }
        /// <summary>
        /// Forwards OutputID unchanged and returns nothing to the caller.
        /// </summary>
        public void OutputCompleteEvent(int OutputID) {
            if(m_OutputCompleteEventDelegate != null) {
                m_OutputCompleteEventDelegate(OutputID);
                return;
            }
        }
        /// <summary>
        /// Forwards the status value as given, with no range check here.
        /// </summary>
        public void StatusUpdateEvent(int Data) {
            if(m_StatusUpdateEventDelegate != null) {
                m_StatusUpdateEventDelegate(Data);
                return;
            }
        }
        /// <summary>
        /// Forwards OutputID like OutputCompleteEvent but through its own field, so each of the two
        /// events needs its own handler.
        /// </summary>
        public void ContinueEvent(int OutputID) {
            if(m_ContinueEventDelegate != null) {
                m_ContinueEventDelegate(OutputID);
                return;
            }
        }
        /// <summary>
        /// Clears the cookie and every handler, so a new helper forwards nothing until fields are
        /// assigned. The result is the same as the language defaults of 0 and null for a new
        /// object's fields.
        /// </summary>
        internal _IOPOSCATEvents_SinkHelper() {
            m_dwCookie = 0;
            m_DirectIOEventDelegate = null;
            m_ErrorEventDelegate = null;
            m_OutputCompleteEventDelegate = null;
            m_StatusUpdateEventDelegate = null;
            m_ContinueEventDelegate = null;
        }
    }

    /// <summary>
    /// Describes the COM object's interface to the runtime, and no managed class here implements
    /// it. Code reaches the COM object's members by treating that object as this type. There is no
    /// InterfaceType attribute, so the interface is dual and member order sets its vtable slots
    /// after those of IOPOSCAT_IXROLIX. Moving, adding or removing a member shifts the slot of
    /// every later one and sends calls to the wrong method.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(((short)(4160)))]
    [System.Runtime.InteropServices.Guid("CCC94051-B81E-11D2-AB74-0040054C371A")]
    public interface IOPOSCAT : OposCAT_SO.IOPOSCAT_IXROLIX {
        
        /// <summary>
        /// Takes a status int and returns nothing, unlike most of the later members, which return
        /// an int from the COM object.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFunc(((short)(0x40)))]
        [System.Runtime.InteropServices.DispId(1)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SODataDummy(
            [System.Runtime.InteropServices.In()] int Status);
        /// <summary>
        /// Has the same parameter shapes as the sink's DirectIOEvent. Both pData and pString go in
        /// and come back, so the callee may replace them. pString travels as a BSTR, so the string
        /// seen afterwards may be a new string object.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFunc(((short)(0x40)))]
        [System.Runtime.InteropServices.DispId(2)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SODirectIO(
            [System.Runtime.InteropServices.In()] int EventNumber, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int pData, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
            ref string pString);
        /// <summary>
        /// Mirrors ErrorEvent's parameters. Only pErrorResponse is in and out; the three codes
        /// travel one way.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFunc(((short)(0x40)))]
        [System.Runtime.InteropServices.DispId(3)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SOError(
            [System.Runtime.InteropServices.In()] int ResultCode, 
            [System.Runtime.InteropServices.In()] int ResultCodeExtended, 
            [System.Runtime.InteropServices.In()] int ErrorLocus, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int pErrorResponse);
        /// <summary>
        /// Mirrors OutputCompleteEvent's single OutputID.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFunc(((short)(0x40)))]
        [System.Runtime.InteropServices.DispId(4)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SOOutputComplete(
            [System.Runtime.InteropServices.In()] int OutputID);
        [System.Runtime.InteropServices.TypeLibFunc(((short)(0x40)))]
        [System.Runtime.InteropServices.DispId(5)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SOStatusUpdate(
            [System.Runtime.InteropServices.In()] int Data);
        /// <summary>
        /// Takes no arguments and returns an int from the COM object.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFunc(((short)(0x40)))]
        [System.Runtime.InteropServices.DispId(9)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int SOProcessID();
        /// <summary>
        /// From here on, members carry no TypeLibFunc attribute, unlike the SO members above.
        /// Late-bound callers find each member by its DispId through IDispatch, so these numbers
        /// must match what the COM side defines.
        /// </summary>
        [System.Runtime.InteropServices.DispId(31)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CheckHealth(
            [System.Runtime.InteropServices.In()] int Level);
        /// <summary>
        /// Timeout is sent as a plain int. The COM object decides what particular values mean.
        /// </summary>
        [System.Runtime.InteropServices.DispId(32)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int ClaimDevice(
            [System.Runtime.InteropServices.In()] int Timeout);
        [System.Runtime.InteropServices.DispId(34)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int ClearOutput();
        /// <summary>
        /// Has the same in/out shape as SODirectIO, with the first argument named Command. The int
        /// result is a separate output from pData.
        /// </summary>
        [System.Runtime.InteropServices.DispId(36)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int DirectIO(
            [System.Runtime.InteropServices.In()] int Command, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int pData, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
            ref string pString);
        [System.Runtime.InteropServices.DispId(38)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int ReleaseDevice();
        /// <summary>
        /// Three ints go in, and only the int result comes back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(90)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int AccessDailyLog(
            [System.Runtime.InteropServices.In()] int SequenceNumber, 
            [System.Runtime.InteropServices.In()] int Type, 
            [System.Runtime.InteropServices.In()] int Timeout);
        /// <summary>
        /// Amount and TaxOthers are marshalled as OLE currency, a 64-bit integer scaled by 10,000.
        /// Only four decimal places can be carried, within about plus or minus 922 trillion.
        /// Example: 12.34 is sent as 123400.
        /// </summary>
        [System.Runtime.InteropServices.DispId(91)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int AuthorizeCompletion(
            [System.Runtime.InteropServices.In()] int SequenceNumber, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal Amount, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal TaxOthers, 
            [System.Runtime.InteropServices.In()] int Timeout);
        /// <summary>
        /// Takes the same sequence number, two currency amounts and timeout as AuthorizeCompletion,
        /// so the same four-decimal limit applies.
        /// </summary>
        [System.Runtime.InteropServices.DispId(92)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int AuthorizePreSales(
            [System.Runtime.InteropServices.In()] int SequenceNumber, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal Amount, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal TaxOthers, 
            [System.Runtime.InteropServices.In()] int Timeout);
        /// <summary>
        /// Takes the same shape and currency marshalling as AuthorizeCompletion.
        /// </summary>
        [System.Runtime.InteropServices.DispId(93)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int AuthorizeRefund(
            [System.Runtime.InteropServices.In()] int SequenceNumber, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal Amount, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal TaxOthers, 
            [System.Runtime.InteropServices.In()] int Timeout);
        /// <summary>
        /// Takes the same shape and currency marshalling as AuthorizeCompletion.
        /// </summary>
        [System.Runtime.InteropServices.DispId(94)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int AuthorizeSales(
            [System.Runtime.InteropServices.In()] int SequenceNumber, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal Amount, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal TaxOthers, 
            [System.Runtime.InteropServices.In()] int Timeout);
        /// <summary>
        /// Takes the same shape and currency marshalling as AuthorizeCompletion.
        /// </summary>
        [System.Runtime.InteropServices.DispId(95)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int AuthorizeVoid(
            [System.Runtime.InteropServices.In()] int SequenceNumber, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal Amount, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal TaxOthers, 
            [System.Runtime.InteropServices.In()] int Timeout);
        /// <summary>
        /// Takes the same shape and currency marshalling as AuthorizeCompletion.
        /// </summary>
        [System.Runtime.InteropServices.DispId(96)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int AuthorizeVoidPreSales(
            [System.Runtime.InteropServices.In()] int SequenceNumber, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal Amount, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal TaxOthers, 
            [System.Runtime.InteropServices.In()] int Timeout);
        /// <summary>
        /// Takes no amount, only a sequence number and a timeout.
        /// </summary>
        [System.Runtime.InteropServices.DispId(97)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CheckCard(
            [System.Runtime.InteropServices.In()] int SequenceNumber, 
            [System.Runtime.InteropServices.In()] int Timeout);
        /// <summary>
        /// Has the same shape as the Authorize members but DispId 112, apart from their run in the
        /// 90s. DispIds therefore do not follow the order in which members appear.
        /// </summary>
        [System.Runtime.InteropServices.DispId(112)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CreditSales(
            [System.Runtime.InteropServices.In()] int SequenceNumber, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal Amount, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal TaxOthers, 
            [System.Runtime.InteropServices.In()] int Timeout);
        /// <summary>
        /// Takes no arguments and returns an int.
        /// </summary>
        [System.Runtime.InteropServices.DispId(113)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int StartService();
        /// <summary>
        /// Takes only a sequence number.
        /// </summary>
        [System.Runtime.InteropServices.DispId(114)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int PrintRetry(
            [System.Runtime.InteropServices.In()] int SequenceNumber);
        /// <summary>
        /// StatisticsBuffer is in-only, so the caller does not see any change the callee makes.
        /// RetrieveStatistics below is the in/out form.
        /// </summary>
        [System.Runtime.InteropServices.DispId(41)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int ResetStatistics(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
            string StatisticsBuffer);
        /// <summary>
        /// The buffer goes in as a BSTR, and the BSTR returned replaces the caller's string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(42)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int RetrieveStatistics(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
            ref string pStatisticsBuffer);
        /// <summary>
        /// Is in-only like ResetStatistics.
        /// </summary>
        [System.Runtime.InteropServices.DispId(43)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int UpdateStatistics(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
            string StatisticsBuffer);
        /// <summary>
        /// pResult is out-only, so nothing the caller held is sent and C# needs no initial value.
        /// The int result and pResult are two separate outputs.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0x60040000)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CompareFirmwareVersion(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
            string FirmwareFileName, 
            [System.Runtime.InteropServices.Out()] out int pResult);
        /// <summary>
        /// Sends the file name as a BSTR and returns only an int.
        /// </summary>
        [System.Runtime.InteropServices.DispId(47)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int UpdateFirmware(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
            string FirmwareFileName);
        /// <summary>
        /// Unlike the Authorize members, carries one currency amount and no TaxOthers. The same
        /// four-decimal currency limit applies.
        /// </summary>
        [System.Runtime.InteropServices.DispId(98)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CashDeposit(
            [System.Runtime.InteropServices.In()] int SequenceNumber, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] 
            decimal Amount, 
            [System.Runtime.InteropServices.In()] int Timeout);
        /// <summary>
        /// Takes no arguments and returns an int.
        /// </summary>
        [System.Runtime.InteropServices.DispId(99)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int LockTerminal();
        /// <summary>
        /// Takes no arguments and returns an int, like LockTerminal.
        /// </summary>
        [System.Runtime.InteropServices.DispId(100)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int UnlockTerminal();
        /// <summary>
        /// pDispatch is marshalled as an IDispatch pointer, so the object passed must be exposable
        /// to COM through IDispatch. DeviceClass and DeviceName go as BSTRs.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0x3ed)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int OpenService(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
            string DeviceClass, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
            string DeviceName, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] 
            object pDispatch);
        /// <summary>
        /// Takes no arguments and returns an int.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0x3ee)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CloseService();
        /// <summary>
        /// Returns an int for the given PropIndex. The index is passed through without any check
        /// here.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0x3e9)]
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetPropertyNumber(
            [System.Runtime.InteropServices.In()] int PropIndex);
    }
}
