using System.Runtime.InteropServices;

namespace OposCAT_FenradorCO
{
	/// <summary>
	/// Base of IOposCAT_CO_FENRADOR. Its GUID is in no file, and every member it has is declared
	/// again in IOposCAT_CO_FENRADOR, so it is kept as a plain (not imported) interface.
	/// </summary>
	public interface IOPOSCAT_1_12
	{
	}

	/// <summary>
	/// Link of the chain between IOposCAT_CO_FENRADOR_ForLAN and IOposCAT_CO_FENRADOR_VB6; its
	/// GUID is in no file and VB6 declares every member again, so it is a plain interface.
	/// </summary>
	public interface IOposCAT_CO_FENRADOR_For_BELRINEX : IOposCAT_CO_FENRADOR_ForLAN
	{
	}

	public sealed partial class _IOPOSCATEvents_SinkHelper
	{
		// One delegate slot per event; null means no handler. m_dwCookie is the Advise cookie.
		public _IOPOSCATEvents_DirectIOEventEventHandler m_DirectIOEventDelegate;
		public _IOPOSCATEvents_ErrorEventEventHandler m_ErrorEventDelegate;
		public _IOPOSCATEvents_OutputCompleteEventEventHandler m_OutputCompleteEventDelegate;
		public _IOPOSCATEvents_StatusUpdateEventEventHandler m_StatusUpdateEventDelegate;
		public _IOPOSCATEvents_ContinueEventEventHandler m_ContinueEventDelegate;
		public int m_dwCookie;
	}

	[ComVisible(false)]
	public delegate void _IOPOSCATEvents_DirectIOEventEventHandler(int EventNumber, ref int pData, ref string pString);
	[ComVisible(false)]
	public delegate void _IOPOSCATEvents_ErrorEventEventHandler(int ResponseCodeInt, int Reserved1, int Reserved2, ref int pErrorResponse);
	[ComVisible(false)]
	public delegate void _IOPOSCATEvents_OutputCompleteEventEventHandler(int OutputID);
	[ComVisible(false)]
	public delegate void _IOPOSCATEvents_StatusUpdateEventEventHandler(int Data);
	[ComVisible(false)]
	public delegate void _IOPOSCATEvents_ContinueEventEventHandler(int OutputID);
}
