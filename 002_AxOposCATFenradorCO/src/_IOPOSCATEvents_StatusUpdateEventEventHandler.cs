namespace AxOposCAT_FenradorCO
{
    /// <summary>
    /// Represents the method that will handle the StatusUpdateEvent event of a AxOPOSCAT_FENRADOR.
    /// </summary>
    public delegate void _IOPOSCATEvents_StatusUpdateEventEventHandler(object sender, _IOPOSCATEvents_StatusUpdateEventEvent e);
}
