namespace AxOposCAT_FenradorCO
{
    /// <summary>
    ///  Provides information for OutputCompleteEvent event.
    /// </summary>
    public class _IOPOSCATEvents_OutputCompleteEventEvent
    {
        /// <summary>
        /// Nothing here is copied back to the device after handlers run.
        /// </summary>
        public int outputID;
    
        public _IOPOSCATEvents_OutputCompleteEventEvent(int outputID)
        {
            this.outputID = outputID;
        }
    }
}
