namespace AxOposCAT_FenradorCO {
    using System;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// Without COM (Mono off Windows) AxHost never creates the ActiveX control, so AttachInterfaces
    /// and CreateSink never run and ocx stays null. The constructor then takes ocx from the class
    /// that stands in for this CLSID: Microsoft.VisualBasic's CreateObject finds it by
    /// [ProgId("{bcd90052-b81e-11d2-ab74-0040054c3719}")] in the assemblies beside the program.
    /// Events are connected as CreateSink would: the multicaster is advised on the object's
    /// _IOPOSCATEvents connection point. With no such class ocx stays null.
    /// </summary>
    public partial class AxOPOSCAT_FENRADOR {

        private static readonly bool NoCom = Environment.OSVersion.Platform != PlatformID.Win32NT;

        private void AttachStandIn() {
            try {
                this.ocx = ((OposCAT_FenradorCO.IOposCAT_CO_FENRADOR_API)(Microsoft.VisualBasic.Interaction.CreateObject("{bcd90052-b81e-11d2-ab74-0040054c3719}")));
                this.eventMulticaster = new AxOPOSCAT_FENRADOREventMulticaster(this);
                Guid iid = typeof(OposCAT_FenradorCO._IOPOSCATEvents).GUID;
                ((IConnectionPointContainer)this.ocx).FindConnectionPoint(ref iid, out IConnectionPoint point);
                point.Advise(this.eventMulticaster, out int connection);
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>
        /// Without COM there is no control window to create (AxHost would throw, and a form holding
        /// this control would never finish showing), so the control stays without a handle.
        /// </summary>
        protected override void CreateHandle() {
            if (!NoCom) {
                base.CreateHandle();
            }
        }
    }
}
