/*
 * Receives the control's COM event calls through _IOPOSCATEvents and turns each one into a .NET
 * event on the parent. Each method copies its arguments into a matching event-args object and
 * passes it to the parent's Raise method, with the parent as sender. Handlers can change the
 * by-ref values on the args object, and for DirectIOEvent and ErrorEvent those values are written
 * back to the ref parameters after the Raise call returns.
 */
namespace AxOposCAT_FenradorCO
{
    using OposCAT_FenradorCO;
    using System.Runtime.InteropServices;

    /// <summary>
    /// EventMulticaster
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxOPOSCAT_FENRADOREventMulticaster : _IOPOSCATEvents
    {
        /// <summary>
        /// Parent Class
        /// </summary>
        private AxOPOSCAT_FENRADOR parent;
    
        /// <summary>
        /// Constractor
        /// </summary>
        public AxOPOSCAT_FENRADOREventMulticaster(AxOPOSCAT_FENRADOR parent)
        {
            // Every event method dereferences this field, so a null parent makes the first
            // incoming event throw.
            this.parent = parent;
        }

        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            _IOPOSCATEvents_DirectIOEventEvent e = new _IOPOSCATEvents_DirectIOEventEvent(eventNumber, pData, pString);
            parent.RaiseOnDirectIOEvent(parent, e);
            // Copying back after the Raise call is what returns a handler's changes to the caller;
            // without it, edits to e.pData and e.pString are lost.
            pData = e.pData;
            pString = e.pString;
        }
    
        public virtual void ErrorEvent(int responseCodeInt, int reserved1, int reserved2, ref int pErrorResponse)
        {
            _IOPOSCATEvents_ErrorEventEvent e = new _IOPOSCATEvents_ErrorEventEvent(responseCodeInt, reserved1, reserved2, pErrorResponse);
            parent.RaiseOnErrorEvent(parent, e);
            // The same write-back lets a handler choose the error response that goes back to the
            // caller.
            pErrorResponse = e.pErrorResponse;
        }
    
        /// <summary>
        /// These three events carry only by-value data, so nothing is copied back after raising.
        /// </summary>
        public virtual void OutputCompleteEvent(int outputID)
        {
            _IOPOSCATEvents_OutputCompleteEventEvent e = new _IOPOSCATEvents_OutputCompleteEventEvent(outputID);
            parent.RaiseOnOutputCompleteEvent(parent, e);
        }
    
        public virtual void StatusUpdateEvent(int data)
        {
            _IOPOSCATEvents_StatusUpdateEventEvent e = new _IOPOSCATEvents_StatusUpdateEventEvent(data);
            parent.RaiseOnStatusUpdateEvent(parent, e);
        }
    
        public virtual void ContinueEvent(int outputID)
        {
            _IOPOSCATEvents_ContinueEventEvent e = new _IOPOSCATEvents_ContinueEventEvent(outputID);
            parent.RaiseOnContinueEvent(parent, e);
        }
    }
}
