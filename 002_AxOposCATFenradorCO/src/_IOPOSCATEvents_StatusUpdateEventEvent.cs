namespace AxOposCAT_FenradorCO
{
    /// <summary>
    ///  Provides information for StatusUpdateEvent event.
    /// </summary>
    public class _IOPOSCATEvents_StatusUpdateEventEvent
    {
        /// <summary>
        /// Handler changes to this value never reach the device.
        /// </summary>
        public int data;
    
        public _IOPOSCATEvents_StatusUpdateEventEvent(int data)
        {
            this.data = data;
        }
    }
}
