namespace AxOposCAT_FenradorCO
{
    /// <summary>
    /// Represents the method that will handle the ContinueEvent event of a AxOPOSCAT_FENRADOR.
    /// </summary>
    public delegate void _IOPOSCATEvents_ContinueEventEventHandler(object sender, _IOPOSCATEvents_ContinueEventEvent e);
}
