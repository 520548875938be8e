/*
 * Receives the ActiveX control's COM event callbacks and forwards each one to the owning wrapper.
 * Each callback builds an event-args object, wrapping any string arguments, and calls the matching
 * Raise method on the parent. The parent is passed as the sender, so handlers see the wrapper
 * rather than this object.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
namespace AxtorbeLix
{
    /// <summary>
    /// With no class interface generated, COM sees only the implemented event interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxpCATWebConnectorActiveXEventMulticaster : torbeLix._DpCATWebConnectorActiveXEvents
    {

        /// <summary>
        /// This is set only in the constructor. Every callback dereferences it, so a null parent
        /// fails at the first event.
        /// </summary>
        private AxpCATWebConnectorActiveX parent;

        public AxpCATWebConnectorActiveXEventMulticaster(AxpCATWebConnectorActiveX parent)
        {
            this.parent = parent;
        }

        public virtual void OnConnected()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnConnected(parent, e);
        }

        public virtual void OnDisConnected()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnDisConnected(parent, e);
        }

        public virtual void OnSuccess(string method)
        {
            _DpCATWebConnectorActiveXEvents_OnSuccessEvent e = new _DpCATWebConnectorActiveXEvents_OnSuccessEvent(method);
            parent.RaiseOnOnSuccess(parent, e);
        }

        public virtual void OnError(string errorcd, string message, string method)
        {
            // The arguments keep the callback's order: errorcd, message, method.
            _DpCATWebConnectorActiveXEvents_OnErrorEvent e = new _DpCATWebConnectorActiveXEvents_OnErrorEvent(errorcd, message, method);
            parent.RaiseOnOnError(parent, e);
        }

        public virtual void OnMessage(string statuscd, string message)
        {
            _DpCATWebConnectorActiveXEvents_OnMessageEvent e = new _DpCATWebConnectorActiveXEvents_OnMessageEvent(statuscd, message);
            parent.RaiseOnOnMessage(parent, e);
        }

        public virtual void ReadyStateChange()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnReadyStateChange(parent, e);
        }

    }
}
