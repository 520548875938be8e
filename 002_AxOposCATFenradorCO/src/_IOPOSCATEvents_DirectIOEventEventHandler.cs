namespace AxOposCAT_FenradorCO
{
    /// <summary>
    /// Represents the method that will handle the DirectIOEvent event of a AxOPOSCAT_FENRADOR.
    /// </summary>
    public delegate void _IOPOSCATEvents_DirectIOEventEventHandler(object sender, _IOPOSCATEvents_DirectIOEventEvent e);
}
