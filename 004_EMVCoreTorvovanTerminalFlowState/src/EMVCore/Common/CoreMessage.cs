namespace EMVCore.Common
{
    /// <summary>
    /// Message look-up for indicators, dialogs and reader texts. The message texts are not part of
    /// this library, so a key is returned as it is.
    /// </summary>
    public class CoreMessage
    {
        public const string TXT_CONTINUE = "TXT_CONTINUE";
        public const string TXT_EXPIRED_CARD = "TXT_EXPIRED_CARD";
        public const string TXT_HAS_TO_BE_AN_ONLINE_AUTOMATIC_AUTHORISATION = "TXT_HAS_TO_BE_AN_ONLINE_AUTOMATIC_AUTHORISATION";
        public const string TXT_INVALID_PIN = "TXT_INVALID_PIN";
        public const string TXT_PIN_USE_EXCEEDED = "TXT_PIN_USE_EXCEEDED";
        public const string TXT_PIN_VERIFICATION_FAILED = "TXT_PIN_VERIFICATION_FAILED";
        public const string TXT_TRANS_CANCELLED = "TXT_TRANS_CANCELLED";
        public const string ERR_MSG_2_4 = "ERR_MSG_2_4";
        public const string HTTP_Unknown_Error = "HTTP_Unknown_Error";
        public const string MessageBox_OK = "MessageBox_OK";
        public const string Indicator_CONNECT_MANAGE_SERVICE = "Indicator_CONNECT_MANAGE_SERVICE";
        public const string Indicator_Cancel_No = "Indicator_Cancel_No";
        public const string Indicator_Cancel_Question = "Indicator_Cancel_Question";
        public const string Indicator_MPI_PREPARING_FOR_DOWNLOADING_DATA = "Indicator_MPI_PREPARING_FOR_DOWNLOADING_DATA";
        public const string Indicator_MPI_UPDATING = "Indicator_MPI_UPDATING";
        public const string MPI_XML_UPDATING_FILE = "MPI_XML_UPDATING_FILE";
        public const string MSG_EMV_ENTER_PIN = "MSG_EMV_ENTER_PIN";
        public const string MSG_ENTERED_PIN_SUCCESSFULLY = "MSG_ENTERED_PIN_SUCCESSFULLY";

        public static string GetMessage(string key)
        {
            return key;
        }

        /// <summary>
        /// Messages named by a number: the id is returned as text.
        /// </summary>
        public static string GetMessage(uint id)
        {
            return id.ToString();
        }
    }

    /// <summary>
    /// Message keys for card reading and settlement messages.
    /// </summary>
    public static class Resources
    {
        public const string CardReadFailure = "CardReadFailure";
        public const string CardReadingWait = "CardReadingWait";
        public const string ChargeCancelQuestion = "ChargeCancelQuestion";
        public const string CommunicationErr = "CommunicationErr";
        public const string CommunicationErrSettlement = "CommunicationErrSettlement";
        public const string ErrTitleSettlement = "ErrTitleSettlement";
        public const string LogOffWait = "LogOffWait";
        public const string ReadFailure = "ReadFailure";
    }

    /// <summary>
    /// Message keys for reader and transaction states.
    /// </summary>
    public static class CoreMessageType
    {
        public const string COMMON_COMMON_INFO_DIALOG_TITLE = "COMMON_COMMON_INFO_DIALOG_TITLE";
        public const string MANAGER_TRANSACTION_CANCELING = "MANAGER_TRANSACTION_CANCELING";
        public const string MPI_ERROR_GENERAL_ERROR = "MPI_ERROR_GENERAL_ERROR";
        public const string MPI_ERROR_OPERATION_IN_PROGRESS = "MPI_ERROR_OPERATION_IN_PROGRESS";
        public const string MPI_ERROR_USER_CANCEL = "MPI_ERROR_USER_CANCEL";
        public const string REQUEST_AUTH_CODE = "REQUEST_AUTH_CODE";
        public const string M1601 = "M1601";
        public const string M2007 = "M2007";
        public const string M3006 = "M3006";
        public const string M5003 = "M5003";
    }

    /// <summary>
    /// Message keys for the terminal status and update screens.
    /// </summary>
    public static class CoreMessageDefinitions
    {
        public const string APP_CHECK_BATTERY = "APP_CHECK_BATTERY";
        public const string APP_CHECK_CONNECT_TERMINAL_BATTERY = "APP_CHECK_CONNECT_TERMINAL_BATTERY";
        public const string APP_CONNECTING_TERMINAL_SERIAL = "APP_CONNECTING_TERMINAL_SERIAL";
        public const string APP_CONTINUE_UPDATE = "APP_CONTINUE_UPDATE";
        public const string APP_FAILED_UPDATE_TERMINAL_CONNECTION = "APP_FAILED_UPDATE_TERMINAL_CONNECTION";
        public const string APP_PROCESSING_A_CANCEL = "APP_PROCESSING_A_CANCEL";
        public const string ERROR_POSSIBLE_PROBLEM = "ERROR_POSSIBLE_PROBLEM";
        public const string ERROR_TERMINAL_BATTERY = "ERROR_TERMINAL_BATTERY";
        public const string WARNING_LOW_BATTERY = "WARNING_LOW_BATTERY";
    }
}
