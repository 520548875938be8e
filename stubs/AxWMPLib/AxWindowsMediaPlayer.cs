// Stand-in for the Windows Media Player ActiveX control (wmp.dll) and its wrapper AxWMPLib.AxWindowsMediaPlayer,
// which 012_IxneVik's frm07Douga uses to play the operation videos. There is no player here: the control keeps
// the URL it is given and its stop() does nothing. Only the members the form calls are present.
namespace WMPLib
{
    public interface IWMPControls
    {
        void stop();
    }
}

namespace AxWMPLib
{
    [System.Windows.Forms.AxHost.Clsid("{8c2a7f6e-4b1d-4e53-a0c9-2f6d1b7e3a58}")]
    public class AxWindowsMediaPlayer : System.Windows.Forms.AxHost
    {
        private sealed class Controls : WMPLib.IWMPControls
        {
            public void stop() { }
        }

        private readonly WMPLib.IWMPControls controls = new Controls();

        public AxWindowsMediaPlayer() : base("8c2a7f6e-4b1d-4e53-a0c9-2f6d1b7e3a58") { }

        // There is no ActiveX control to create off Windows; creating the handle would throw.
        protected override void CreateHandle() { }

        public string URL { get; set; } = "";

        public WMPLib.IWMPControls Ctlcontrols { get { return controls; } }
    }
}
