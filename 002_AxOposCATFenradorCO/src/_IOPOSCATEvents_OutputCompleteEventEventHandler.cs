namespace AxOposCAT_FenradorCO
{
    /// <summary>
    /// Represents the method that will handle the OutputCompleteEvent event of a AxOPOSCAT_FENRADOR.
    /// </summary>
    public delegate void _IOPOSCATEvents_OutputCompleteEventEventHandler(object sender, _IOPOSCATEvents_OutputCompleteEventEvent e);
}
