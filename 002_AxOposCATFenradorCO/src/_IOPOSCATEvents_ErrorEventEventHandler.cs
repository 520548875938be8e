namespace AxOposCAT_FenradorCO
{
    /// <summary>
    /// Represents the method that will handle the ErrorEvent event of a AxOPOSCAT_FENRADOR.
    /// </summary>
    public delegate void _IOPOSCATEvents_ErrorEventEventHandler(object sender, _IOPOSCATEvents_ErrorEventEvent e);
}
