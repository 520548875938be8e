namespace EMVCore.Common
{
    /// <summary>
    /// Timeouts (milliseconds), limits, names and formats shared by the reader flow states.
    /// </summary>
    public static class MPIConstant
    {
        #region Timeouts (ms)
        public const float MPI_TIMEOUT_CONNECT = 30000f;
        public const float MPI_TIMEOUT_RECONNECT = 60000f;
        public const float MPI_CONNECT_INTERVAL = 1000f;
        public const float MPI_TIMEOUT_WAIT_DISCONNECT = 10000f;
        public const float MPI_TIMEOUT_RESET_DEVICE = 10000f;
        public const float MPI_TIMEOUT_REBOOT_DEVICE = 120000f;
        public const float MPI_TIMEOUT_GET_CONFIGURATION = 10000f;
        public const float MPI_TIMEOUT_BATTERY_STATUS = 10000f;
        public const float MPI_TIMEOUT_P2PE_STATUS = 10000f;
        public const float MPI_TIMEOUT_P2PE_INITIALIZE = 60000f;
        public const float MPI_TIMEOUT_P2PE_IMPORT = 30000f;
        public const float MPI_TIMEOUT_SYSTEM_CLOCK = 10000f;
        public const float MPI_TIMEOUT_SELECT_FILE = 10000f;
        public const float MPI_TIMEOUT_READ_BINARY = 10000f;
        public const float MPI_TIMEOUT_STREAM_BINARY = 30000f;
        public const float MPI_TIMEOUT_DISPLAY_IMAGE = 10000f;
        public const float MPI_TIMEOUT_DELETE_LOG = 10000f;
        public const float MPI_TIMEOUT_ARCHIVE_LOG = 30000f;
        public const float MPI_TIMEOUT_ABORT = 10000f;
        public const float MPI_TIMEOUT_CHANGE_CARD_STATUS = 60000f;
        public const float MPI_TIMEOUT_START_TRANSACTION = 60000f;
        public const float MPI_TIMEOUT_CONTINUE_TRANSACTION = 60000f;
        public const float MPI_TIMEOUT_ENTER_PIN = 60000f;

        /// <summary>
        /// Pause before the port is opened again (Thread.Sleep).
        /// </summary>
        public const int MPI_RECONNECT_INTERVAL = 3000;
        #endregion

        #region Battery (percent)
        public const int TERMINAL_BATTERY_ERROR_BORDER = 10;
        public const int TERMINAL_BATTERY_WARNING_BORDER = 20;
        #endregion

        public const string MPI_COMMAND_END_MARK = "\r\n";

        /// <summary>
        /// The reader file that SYSTEM LOG archives the log into.
        /// </summary>
        public const string MPI_LOG_FILE_NAME = "mpi.log";

        #region Revision line of a configuration file, e.g. "$Revision: 12 $"
        public const string MPI_CONFIG_KEY_REVISION_START = "$Revision";
        public const string MPI_CONFIG_SPLIT_STRING = ": ";
        public const string MPI_CONFIG_KEY_REVISION_STOP = " $";
        #endregion

        #region Version kinds kept with their confirmation date
        public const string DEFAULT_VERSION_CONFIRM_DATE_OS = "OS";
        public const string DEFAULT_VERSION_CONFIRM_DATE_MPI = "MPI";
        #endregion

        #region Download file kinds (sent to the management server) and their folders
        public const string DOWNLOAD_FILE_TYPE_OS = "OS";
        public const string DOWNLOAD_FILE_TYPE_MPI = "MPI";
        public const string DOWNLOAD_FILE_TYPE_CONFIG = "CONFIG";
        public const string DOWNLOAD_FILE_TYPE_OS_PATH = "OS";
        public const string DOWNLOAD_FILE_TYPE_MPI_PATH = "MPI";
        public const string DOWNLOAD_FILE_TYPE_CONFIG_PATH = "CONFIG";
        public const string DOWNLOAD_FILE_TEMP_PATH = "DownloadTemp";
        #endregion

        #region Date formats
        /// <summary>
        /// "20" followed by the reader clock's yyMMddHHmmss digits.
        /// </summary>
        public const string DT_FORMAT_FOR_GET_SYSTEM_CLOCK = "yyyyMMddHHmmss";

        /// <summary>
        /// The caller takes the date from characters 2-7 and the time from 8-13.
        /// </summary>
        public const string yyMMddHHmmssFormat = "yyyyMMddHHmmss";
        #endregion

        #region START TRANSACTION values (hex)
        /// <summary>
        /// Transaction type (9C) purchase and currency exponent (5F36) 0.
        /// </summary>
        public const string online_mode = "00";

        public const string no_tip_amount = "00";
        #endregion

        #region Payment server values
        /// <summary>
        /// Card media sent with void and fault posts.
        /// </summary>
        public const string CARDTYPE_IC = "IC";
        public const string CARDTYPE_MS = "MS";

        /// <summary>
        /// Keys of the setTransactionState reply (the same keys as the payCard reply).
        /// </summary>
        public const string HTT_USE_PROCESSDATE = "TransactionYMD";
        public const string HTT_USE_SESSION_ID = "session";

        /// <summary>
        /// Transaction states posted to setTransactionState.
        /// </summary>
        public const string ONLINE_SUCCESS_APPROVE = "ONLINE_SUCCESS_APPROVE";
        public const string ONLINE_SUCCESS_DECLINE = "ONLINE_SUCCESS_DECLINE";
        public const string ONLINE_FAILURE_DECLINE = "ONLINE_FAILURE_DECLINE";
        public const string OFFLINE_FAILURE_DECLINE = "OFFLINE_FAILURE_DECLINE";

        public const string SIGNREQUIREMENT_YES = "1";
        public const string SIGNREQUIREMENT_NO = "0";

        /// <summary>
        /// Recurring billing unit for months (any other unit counts days).
        /// </summary>
        public const string RECURRING_BILLINGUNIT_MONTH = "M";
        #endregion

        #region Date formats of the payment data
        public const string TIMESHEET_FORMAT4 = "yyyy/MM/dd";

        /// <summary>
        /// Card expiry date (YYMM).
        /// </summary>
        public const string TIMESHEET_FORMAT5 = "yyMM";
        public const string RECURRING_FIRST_BILLINGDATE = "yyyyMMdd";
        #endregion

        #region Reader status codes (DF4B / status code)
        /// <summary>
        /// Both are taken as a communication timeout.
        /// </summary>
        public const byte MPI_CODE_0A = 0x0A;
        public const byte MPI_CODE_0B = 0x0B;
        #endregion

        #region Reader display texts (message keys)
        public const string SuspiciousCard = "SuspiciousCard";
        public const string TransactionDecline = "TransactionDecline";
        #endregion
    }
}
