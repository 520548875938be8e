// Part of the AxOposCashChanger_CCO stand-in (see AxOPOSCashChanger.cs): the event arguments,
// handlers and the multicaster that receives the control's _IOPOSCashChangerEvents and raises them
// on AxOPOSCashChanger.
namespace AxOposCashChanger_CCO {
    using System.Runtime.InteropServices;

    public class _IOPOSCashChangerEvents_DataEventEvent {
        public int status;

        public _IOPOSCashChangerEvents_DataEventEvent(int status) {
            this.status = status;
        }
    }

    public class _IOPOSCashChangerEvents_DirectIOEventEvent {
        public int eventNumber;
        public int pData;
        public string pString;

        public _IOPOSCashChangerEvents_DirectIOEventEvent(int eventNumber, int pData, string pString) {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    public class _IOPOSCashChangerEvents_StatusUpdateEventEvent {
        public int data;

        public _IOPOSCashChangerEvents_StatusUpdateEventEvent(int data) {
            this.data = data;
        }
    }

    public delegate void _IOPOSCashChangerEvents_DataEventEventHandler(object sender, _IOPOSCashChangerEvents_DataEventEvent e);
    public delegate void _IOPOSCashChangerEvents_DirectIOEventEventHandler(object sender, _IOPOSCashChangerEvents_DirectIOEventEvent e);
    public delegate void _IOPOSCashChangerEvents_StatusUpdateEventEventHandler(object sender, _IOPOSCashChangerEvents_StatusUpdateEventEvent e);

    [ClassInterface(ClassInterfaceType.None)]
    public class AxOPOSCashChangerEventMulticaster : _IOPOSCashChangerEvents {
        private AxOPOSCashChanger parent;

        public AxOPOSCashChangerEventMulticaster(AxOPOSCashChanger parent) {
            this.parent = parent;
        }

        public virtual void DataEvent(int status) {
            parent.RaiseOnDataEvent(parent, new _IOPOSCashChangerEvents_DataEventEvent(status));
        }

        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString) {
            _IOPOSCashChangerEvents_DirectIOEventEvent e = new _IOPOSCashChangerEvents_DirectIOEventEvent(eventNumber, pData, pString);
            parent.RaiseOnDirectIOEvent(parent, e);
            pData = e.pData;
            pString = e.pString;
        }

        public virtual void StatusUpdateEvent(int data) {
            parent.RaiseOnStatusUpdateEvent(parent, new _IOPOSCashChangerEvents_StatusUpdateEventEvent(data));
        }
    }
}
