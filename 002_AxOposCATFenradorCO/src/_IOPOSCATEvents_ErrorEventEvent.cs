/*
 * Holds ErrorEvent arguments in public fields. pErrorResponse starts as the incoming value, and a
 * handler may replace it, because the multicaster writes this field back to its ref parameter
 * after raising.
 */
namespace AxOposCAT_FenradorCO
{
    /// <summary>
    ///  Provides information for ErrorEvent event.
    /// </summary>
    public class _IOPOSCATEvents_ErrorEventEvent
    {
        public int responseCodeInt;
        public int reserved1;
        public int reserved2;
        public int pErrorResponse;
    
        public _IOPOSCATEvents_ErrorEventEvent(int responseCodeInt, int reserved1, int reserved2, int pErrorResponse)
        {
            this.responseCodeInt = responseCodeInt;
            this.reserved1 = reserved1;
            this.reserved2 = reserved2;
            this.pErrorResponse = pErrorResponse;
        }
    }
}
