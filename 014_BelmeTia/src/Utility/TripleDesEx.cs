using System.Configuration;
using EMVCore.Utility;

namespace BelmeTia.Utility
{
    /// <summary>
    /// TripleDes of the module's settings file (AppSettings.txt). EMVCore's TripleDes says its key
    /// and IV are to be changed per client setup; this class takes them from the application
    /// settings "BelmeTia.TripleDesKey" / "BelmeTia.TripleDesIV" (app.config) and keeps
    /// EMVCore's values where a setting is absent.
    /// </summary>
    public class TripleDesEx : TripleDes
    {
        protected override string Key
        {
            get { return ConfigurationManager.AppSettings["BelmeTia.TripleDesKey"] ?? base.Key; }
        }

        protected override string IV
        {
            get { return ConfigurationManager.AppSettings["BelmeTia.TripleDesIV"] ?? base.IV; }
        }
    }
}
