/*
 * Keeps DirectIOEvent arguments in public mutable fields so handlers can overwrite pData and
 * pString, which the multicaster then copies back into its ref parameters.
 */
namespace AxOposCAT_FenradorCO
{
    /// <summary>
    ///  Provides information for DirectIOEvent event.
    /// </summary>
    public class _IOPOSCATEvents_DirectIOEventEvent
    {
        public int eventNumber;
        public int pData;
        public string pString;
    
        public _IOPOSCATEvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
        {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }
}
