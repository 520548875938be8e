using System;
using System.Collections.Specialized;

using EMVCore.Utility;

namespace EMVCore.Common
{
    /// <summary>
    /// Reader settings kept in an XML file beside the program. TermInfo values are stored as
    /// Base64 of TripleDes-encrypted text.
    /// </summary>
    public class MPISettingsXML
    {
        public const string SETTING_FILE_NAME = "MPISettings.xml";

        private static MPISettingsValue _Value;

        /// <summary>
        /// Read from the file (or set to defaults) on first use.
        /// </summary>
        public static MPISettingsValue Value
        {
            get
            {
                if (_Value == null)
                {
                    Read();
                }
                return _Value;
            }
            set { _Value = value; }
        }

        public static string SettingsFilePath
        {
            get { return AppDomain.CurrentDomain.BaseDirectory + SETTING_FILE_NAME; }
        }

        public static void Save()
        {
            var xmlns = new System.Xml.Serialization.XmlSerializerNamespaces();
            var serializer = new System.Xml.Serialization.XmlSerializer(typeof(MPISettingsValue));
            xmlns.Add(string.Empty, string.Empty);
            using (var sw = new System.IO.StreamWriter(SettingsFilePath, false, new System.Text.UTF8Encoding(false)))
            {
                serializer.Serialize(sw, Value, xmlns);
            }
        }

        public static void Read()
        {
            InitializeValue();
            if (System.IO.File.Exists(SettingsFilePath))
            {
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(MPISettingsValue));
                using (var sr = new System.IO.StreamReader(SettingsFilePath, new System.Text.UTF8Encoding(false)))
                {
                    _Value = (MPISettingsValue)serializer.Deserialize(sr);
                }
            }
        }

        /// <summary>
        /// Empty values, each stored encrypted so readers can always decode them.
        /// </summary>
        public static void InitializeValue()
        {
            TripleDes des = new TripleDes();
            _Value = new MPISettingsValue();
            _Value.TermInfo = new MPITermInfo();
            _Value.TermInfo.Last_BDK_Index = Convert.ToBase64String(des.Encryptor(string.Empty));
            _Value.TermInfo.Last_Config_Version = Convert.ToBase64String(des.Encryptor(string.Empty));
            _Value.TermInfo.Last_Config_Versions = new StringCollection();
            _Value.AppConfig = new MPIAppConfig();
            _Value.AppConfig.App_Config_Key_Fallback = Convert.ToBase64String(des.Encryptor(string.Empty));
        }
    }

    public class MPISettingsValue
    {
        public MPITermInfo TermInfo { get; set; }

        public MPIAppConfig AppConfig { get; set; }
    }

    public class MPIAppConfig
    {
        /// <summary>
        /// "True" (encrypted) when a magnetic-stripe fallback is allowed.
        /// </summary>
        public string App_Config_Key_Fallback { get; set; }
    }

    public class MPITermInfo
    {
        public string Last_BDK_Index { get; set; }

        public string Last_Config_Version { get; set; }

        /// <summary>
        /// One encrypted "name,version" entry per configuration file.
        /// </summary>
        public StringCollection Last_Config_Versions { get; set; }
    }
}
