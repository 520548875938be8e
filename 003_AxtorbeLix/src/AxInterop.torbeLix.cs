namespace AxtorbeLix
{
    using System.Windows.Forms;
    
    
    /// <summary>
    ///A delegate type for hosting a method that handles the OnSuccess event of the _DpCATWebConnectorActiveXEvents interface.
    ///</summary>
    public delegate void _DpCATWebConnectorActiveXEvents_OnSuccessEventHandler(object sender, _DpCATWebConnectorActiveXEvents_OnSuccessEvent e);
    
    /// <summary>
    ///A delegate type for hosting a method that handles the OnError event of the _DpCATWebConnectorActiveXEvents interface.
    ///</summary>
    public delegate void _DpCATWebConnectorActiveXEvents_OnErrorEventHandler(object sender, _DpCATWebConnectorActiveXEvents_OnErrorEvent e);

    /// <summary>
    ///A delegate type for hosting a method that handles the OnMessage event of the _DpCATWebConnectorActiveXEvents interface.
    ///</summary>
    public delegate void _DpCATWebConnectorActiveXEvents_OnMessageEventHandler(object sender, _DpCATWebConnectorActiveXEvents_OnMessageEvent e);
    
    /// <summary>
    ///Event arg class for the _DpCATWebConnectorActiveXEvents.OnSuccess event.
    ///</summary>
    public class _DpCATWebConnectorActiveXEvents_OnSuccessEvent
    {
        /// <summary>
        /// Name of the connector method that completed.
        /// </summary>
        public string method;

        public _DpCATWebConnectorActiveXEvents_OnSuccessEvent(string method)
        {
            // Public mutable field; any handler may overwrite it before later handlers run.
            this.method = method;
        }
    }
    
    /// <summary>
    ///Event arg class for the _DpCATWebConnectorActiveXEvents.OnError event.
    ///</summary>
    public class _DpCATWebConnectorActiveXEvents_OnErrorEvent
    {
        /// <summary>
        /// Error code from the control, kept as a string; nothing here parses or checks it, so
        /// empty or null values reach handlers unchanged.
        /// </summary>
        public string errorcd;

        public string message;

        public string method;

        /// <summary>
        /// Parameter order is error code, message, method, and all three are strings, so swapped
        /// arguments still compile; callers must keep this order.
        /// </summary>
        public _DpCATWebConnectorActiveXEvents_OnErrorEvent(string errorcd, string message, string method)
        {
            this.errorcd = errorcd;
            this.message = message;
            this.method = method;
        }
    }

    /// <summary>
    ///Event arg class for the _DpCATWebConnectorActiveXEvents.OnMessage event.
    ///</summary>
    public class _DpCATWebConnectorActiveXEvents_OnMessageEvent
    {
        /// <summary>
        /// Status code and text from the control's OnMessage event. Unlike OnError, no method name
        /// comes with it, so a handler cannot tie a status message to a call.
        /// </summary>
        public string statuscd;
        public string message;

        public _DpCATWebConnectorActiveXEvents_OnMessageEvent(string statuscd,
                                                              string message)
        {
            this.statuscd = statuscd;
            this.message = message;
        }
    }
}
