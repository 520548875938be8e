namespace AxOposCAT_FenradorCO
{
    /// <summary>
    ///  Provides information for ContinueEvent event.
    /// </summary>
    public class _IOPOSCATEvents_ContinueEventEvent
    {
        /// <summary>
        /// Not passed back; a handler's change stays in this object.
        /// </summary>
        public int outputID;
    
        public _IOPOSCATEvents_ContinueEventEvent(int outputID)
        {
            this.outputID = outputID;
        }
    }
}
