using System.Runtime.InteropServices;

namespace OposCAT_SO
{
    /// <summary>
    /// Coclass interface of OPOSCATClass: its default interface IOPOSCAT_IXROLIX together with the
    /// events of _IOPOSCATEvents, so `new OPOSCAT()` creates the control object.
    /// </summary>
    [ComImport]
    [Guid("CCC94051-B81E-11D2-AB74-0040054C3719")]
    [CoClass(typeof(OPOSCATClass))]
    public interface OPOSCAT : IOPOSCAT_IXROLIX, _IOPOSCATEvents_Event
    {
    }

    /// <summary>
    /// Managed events of the source interface _IOPOSCATEvents; adding a handler advises one sink
    /// helper on the control's connection point (see _IOPOSCATEvents_EventProvider).
    /// </summary>
    [ComVisible(false)]
    [ComEventInterface(typeof(_IOPOSCATEvents), typeof(_IOPOSCATEvents_EventProvider))]
    [TypeLibType((short)0x10)]
    public interface _IOPOSCATEvents_Event
    {
        event _IOPOSCATEvents_DirectIOEventEventHandler DirectIOEvent;
        event _IOPOSCATEvents_ErrorEventEventHandler ErrorEvent;
        event _IOPOSCATEvents_OutputCompleteEventEventHandler OutputCompleteEvent;
        event _IOPOSCATEvents_StatusUpdateEventEventHandler StatusUpdateEvent;
        event _IOPOSCATEvents_ContinueEventEventHandler ContinueEvent;
    }

    [ComVisible(false)]
    public delegate void _IOPOSCATEvents_DirectIOEventEventHandler(int EventNumber, ref int pData, ref string pString);
    [ComVisible(false)]
    public delegate void _IOPOSCATEvents_ErrorEventEventHandler(int ResultCode, int ResultCodeExtended, int ErrorLocus, ref int pErrorResponse);
    [ComVisible(false)]
    public delegate void _IOPOSCATEvents_OutputCompleteEventEventHandler(int OutputID);
    [ComVisible(false)]
    public delegate void _IOPOSCATEvents_StatusUpdateEventEventHandler(int Data);
    [ComVisible(false)]
    public delegate void _IOPOSCATEvents_ContinueEventEventHandler(int OutputID);

    /// <summary>
    /// OPOS constants of the control (ErrorEvent response values).
    /// </summary>
    public enum OposCATConstControl
    {
        OPOS_ER_CLEAR = 12,
    }

    internal sealed partial class _IOPOSCATEvents_EventProvider
    {
        // C# cannot let the add_/remove_ methods implement the interface's events, so the events
        // are implemented here and call them.
        event _IOPOSCATEvents_DirectIOEventEventHandler _IOPOSCATEvents_Event.DirectIOEvent { add { add_DirectIOEvent(value); } remove { remove_DirectIOEvent(value); } }
        event _IOPOSCATEvents_ErrorEventEventHandler _IOPOSCATEvents_Event.ErrorEvent { add { add_ErrorEvent(value); } remove { remove_ErrorEvent(value); } }
        event _IOPOSCATEvents_OutputCompleteEventEventHandler _IOPOSCATEvents_Event.OutputCompleteEvent { add { add_OutputCompleteEvent(value); } remove { remove_OutputCompleteEvent(value); } }
        event _IOPOSCATEvents_StatusUpdateEventEventHandler _IOPOSCATEvents_Event.StatusUpdateEvent { add { add_StatusUpdateEvent(value); } remove { remove_StatusUpdateEvent(value); } }
        event _IOPOSCATEvents_ContinueEventEventHandler _IOPOSCATEvents_Event.ContinueEvent { add { add_ContinueEvent(value); } remove { remove_ContinueEvent(value); } }

        /// <summary>
        /// Unadvises every sink still attached and releases the connection point (run by Dispose).
        /// </summary>
        ~_IOPOSCATEvents_EventProvider()
        {
            try
            {
                if (m_ConnectionPoint == null) return;
                foreach (_IOPOSCATEvents_SinkHelper sink in m_aEventSinkHelpers)
                    m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                Marshal.ReleaseComObject(m_ConnectionPoint);
            }
            catch (System.Exception)
            {
            }
        }
    }
}
