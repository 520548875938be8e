namespace AxOposCAT_SO
{
    using System;

    /// <summary>
    /// Without COM (Mono off Windows) AxHost never creates the ActiveX control, so AttachInterfaces
    /// never runs and ocx stays null. The constructor then takes ocx from the class that stands in
    /// for this CLSID: Microsoft.VisualBasic's CreateObject finds it by
    /// [ProgId("{7dd012f2-e69e-4eb7-b64f-833b27bf87b5}")] in the assemblies beside the program.
    /// With no such class ocx stays null.
    /// </summary>
    public partial class AxOPOSCAT
    {
        private static readonly bool NoCom = Environment.OSVersion.Platform != PlatformID.Win32NT;

        private void AttachStandIn()
        {
            try
            {
                this.ocx = ((OposCAT_SO.IOPOSCAT_IXROLIX)(Microsoft.VisualBasic.Interaction.CreateObject("{7dd012f2-e69e-4eb7-b64f-833b27bf87b5}")));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Without COM there is no control window to create (AxHost would throw, and a form holding
        /// this control would never finish showing), so the control stays without a handle.
        /// </summary>
        protected override void CreateHandle()
        {
            if (!NoCom)
            {
                base.CreateHandle();
            }
        }
    }
}
