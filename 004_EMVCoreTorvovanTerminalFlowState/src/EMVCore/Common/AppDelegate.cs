namespace EMVCore.Common
{
    /// <summary>
    /// Values shared across flows for the life of the process: what the management server
    /// reported as latest, the last downloaded file, and dialog settings from the host.
    /// </summary>
    public class AppDelegate
    {
        public static string Latest_OS_Version { get; set; }
        public static string Latest_OS_Download_Id { get; set; }
        public static string Latest_MPI_Version { get; set; }
        public static string Latest_MPI_Download_Id { get; set; }
        public static string Latest_Config_Version { get; set; }
        public static string Latest_Config_Download_Id { get; set; }
        public static string Latest_BDK_Index { get; set; }

        /// <summary>
        /// Set once the configuration is known to be up to date in this run.
        /// </summary>
        public static bool Config_Updated { get; set; }

        public static bool IsConfigUpdated
        {
            get { return Config_Updated; }
        }

        /// <summary>
        /// Body and final URL of the last download from the management server.
        /// </summary>
        public static byte[] ByteDownLoadFile { get; set; }
        public static string DownLoadFileURL { get; set; }

        /// <summary>
        /// Access key and id for the management server, which the host receives at login.
        /// </summary>
        public static string TMS_Access_Key { get; set; }
        public static string TmsID { get; set; }

        /// <summary>
        /// Session of the payment server (set at login, renewed by its replies) and the support
        /// mail address shown to the user.
        /// </summary>
        public static string SessionId { get; set; }
        public static string SUPPORT_MAIL { get; set; }

        /// <summary>
        /// Seconds after which a warning dialog closes by itself; empty means it stays open.
        /// </summary>
        public static string DialogCloseTimeWarning { get; set; }
    }
}
