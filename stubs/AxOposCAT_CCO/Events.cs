// Part of the AxOposCAT_CCO stand-in (see AxOPOSCAT.cs): the event arguments, handlers and the
// multicaster that receives the control's _IOPOSCATEvents and raises them on AxOPOSCAT.
namespace AxOposCAT_CCO {
    using System.Runtime.InteropServices;

    public class _IOPOSCATEvents_DirectIOEventEvent {
        public int eventNumber;
        public int pData;
        public string pString;

        public _IOPOSCATEvents_DirectIOEventEvent(int eventNumber, int pData, string pString) {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    public class _IOPOSCATEvents_ErrorEventEvent {
        public int resultCode;
        public int resultCodeExtended;
        public int errorLocus;
        public int pErrorResponse;

        public _IOPOSCATEvents_ErrorEventEvent(int resultCode, int resultCodeExtended, int errorLocus, int pErrorResponse) {
            this.resultCode = resultCode;
            this.resultCodeExtended = resultCodeExtended;
            this.errorLocus = errorLocus;
            this.pErrorResponse = pErrorResponse;
        }
    }

    public class _IOPOSCATEvents_OutputCompleteEventEvent {
        public int outputID;

        public _IOPOSCATEvents_OutputCompleteEventEvent(int outputID) {
            this.outputID = outputID;
        }
    }

    public class _IOPOSCATEvents_StatusUpdateEventEvent {
        public int data;

        public _IOPOSCATEvents_StatusUpdateEventEvent(int data) {
            this.data = data;
        }
    }

    public delegate void _IOPOSCATEvents_DirectIOEventEventHandler(object sender, _IOPOSCATEvents_DirectIOEventEvent e);
    public delegate void _IOPOSCATEvents_ErrorEventEventHandler(object sender, _IOPOSCATEvents_ErrorEventEvent e);
    public delegate void _IOPOSCATEvents_OutputCompleteEventEventHandler(object sender, _IOPOSCATEvents_OutputCompleteEventEvent e);
    public delegate void _IOPOSCATEvents_StatusUpdateEventEventHandler(object sender, _IOPOSCATEvents_StatusUpdateEventEvent e);

    [ClassInterface(ClassInterfaceType.None)]
    public class AxOPOSCATEventMulticaster : OposCAT_SO._IOPOSCATEvents {
        private AxOPOSCAT parent;

        public AxOPOSCATEventMulticaster(AxOPOSCAT parent) {
            this.parent = parent;
        }

        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString) {
            _IOPOSCATEvents_DirectIOEventEvent e = new _IOPOSCATEvents_DirectIOEventEvent(eventNumber, pData, pString);
            parent.RaiseOnDirectIOEvent(parent, e);
            pData = e.pData;
            pString = e.pString;
        }

        public virtual void ErrorEvent(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse) {
            _IOPOSCATEvents_ErrorEventEvent e = new _IOPOSCATEvents_ErrorEventEvent(resultCode, resultCodeExtended, errorLocus, pErrorResponse);
            parent.RaiseOnErrorEvent(parent, e);
            pErrorResponse = e.pErrorResponse;
        }

        public virtual void OutputCompleteEvent(int outputID) {
            parent.RaiseOnOutputCompleteEvent(parent, new _IOPOSCATEvents_OutputCompleteEventEvent(outputID));
        }

        public virtual void StatusUpdateEvent(int data) {
            parent.RaiseOnStatusUpdateEvent(parent, new _IOPOSCATEvents_StatusUpdateEventEvent(data));
        }

        public virtual void ContinueEvent(int outputID) {
        }
    }
}
