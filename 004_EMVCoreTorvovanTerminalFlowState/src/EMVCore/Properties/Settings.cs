using System.Collections.Specialized;
using System.Configuration;

namespace EMVCore.Properties
{
    /// <summary>
    /// User settings of the library: the chosen reader port and device (both stored encrypted)
    /// and the dates on which update versions were confirmed.
    /// </summary>
    internal sealed class Settings : ApplicationSettingsBase
    {
        private static Settings defaultInstance = (Settings)Synchronized(new Settings());

        public static Settings Default
        {
            get { return defaultInstance; }
        }

        [UserScopedSetting]
        [DefaultSettingValue("")]
        public string PortName
        {
            get { return (string)this["PortName"]; }
            set { this["PortName"] = value; }
        }

        [UserScopedSetting]
        [DefaultSettingValue("")]
        public string PriorityDeviceIdentify
        {
            get { return (string)this["PriorityDeviceIdentify"]; }
            set { this["PriorityDeviceIdentify"] = value; }
        }

        [UserScopedSetting]
        public StringCollection VersionConfirmDate
        {
            get { return (StringCollection)this["VersionConfirmDate"]; }
            set { this["VersionConfirmDate"] = value; }
        }
    }
}
