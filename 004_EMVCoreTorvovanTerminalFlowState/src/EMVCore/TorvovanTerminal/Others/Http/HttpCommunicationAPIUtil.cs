using System;
using System.Collections.Generic;

using EMVCore.Common;

namespace EMVCore.TorvovanTerminal.Others.Http
{
    /// <summary>
    /// Requests to the terminal management server (TMS). Each API is posted to TMSURL + "/" + its
    /// TMSApiNames name, with the TMS access data and the API's own parameters as form fields;
    /// the replies are flat XML read by XMLParser.
    /// </summary>
    public class HttpCommunicationAPIUtil
    {
        #region Keys and values of the TMS replies
        public const string XML_MAIN_RESULT = "status_cd";
        public const string XML_KEYWORD_NORMAL = "OK";
        public const string XML_API_ERROR_CODE = "status_nm";
        public const string XML_MAIN_MTC_CHECK_RESULT = "os_version";
        public const string XML_SUB_TERM_OS_DL_ID = "os_download_id";
        public const string XML_SUB_TERM_VERSION = "mpi_version";
        public const string XML_SUB_TERM_MPI_DL_ID = "mpi_download_id";
        public const string XML_SUB_TERM_BDK_INDEX = "bdk_index";
        public const string XML_MAIN_CONFIG_VERSION = "config_version";
        public const string XML_KEYWORD_DOWNLOAD_ID = "config_download_id";
        #endregion

        #region APIs named in error messages
        /// <summary>
        /// Required environment (versions) request.
        /// </summary>
        public const string XML_SUB_TERM_API = "FT0002";

        /// <summary>
        /// Configuration check request.
        /// </summary>
        public const string XML_KEYWORD_DOWNLOAD_CONF = "FT0003";
        #endregion

        private static string tmsURL = string.Empty;

        /// <summary>
        /// Base address of the management server; the host sets it (014: PawAppDelegate.DownloadURL).
        /// </summary>
        public static string TMSURL
        {
            get { return tmsURL; }
            set { tmsURL = value; }
        }

        public static HttpCommunication httpCommunicationWithTMSGetSystime(string serialNo)
        {
            return WithTMS(TMSApiNames.URL_TMS_GET_SYSTIME, SerialParams(serialNo));
        }

        public static HttpCommunication httpCommunicationWithTMSGetRequiredEnv(string serialNo)
        {
            return WithTMS(TMSApiNames.URL_TMS_GET_REQUIRED_ENV, SerialParams(serialNo));
        }

        public static HttpCommunication httpCommunicationWithTMSCheckConf(string serialNo)
        {
            return WithTMS(TMSApiNames.URL_TMS_CHECK_CONF, SerialParams(serialNo));
        }

        /// <summary>
        /// The reply body is the file; it lands in AppDelegate.ByteDownLoadFile.
        /// </summary>
        public static HttpCommunication httpCommunicationWithTMSDownloadFile(string fileType, string downloadId)
        {
            Dictionary<string, string> dicParams = new Dictionary<string, string>();
            dicParams["file_type"] = fileType;
            dicParams["download_id"] = downloadId;
            HttpCommunication communication = WithTMS(TMSApiNames.URL_TMS_DOWNLOAD_FILE, dicParams);
            communication.IsDownload = true;
            return communication;
        }

        /// <summary>
        /// Sends the four files read from the reader (Base64) for the key injection.
        /// </summary>
        public static HttpCommunication httpCommunicationWithTMSRequestRKI(string serialNo, string bdkIndex, string authSig, string apdu, string tempKeyLoad, string suggestedIksn)
        {
            Dictionary<string, string> dicParams = SerialParams(serialNo);
            dicParams["bdk_index"] = bdkIndex;
            dicParams["auth_sig"] = authSig;
            dicParams["apdu"] = apdu;
            dicParams["temp_key_load"] = tempKeyLoad;
            dicParams["sugg_iksn"] = suggestedIksn;
            return WithTMS(TMSApiNames.URL_TMS_REQUEST_RKI, dicParams);
        }

        private static Dictionary<string, string> SerialParams(string serialNo)
        {
            Dictionary<string, string> dicParams = new Dictionary<string, string>();
            dicParams["serial_no"] = serialNo;
            return dicParams;
        }

        private static HttpCommunication WithTMS(TMSApiNames api, Dictionary<string, string> dicParams)
        {
            dicParams["access_key"] = AppDelegate.TMS_Access_Key;
            dicParams["tms_id"] = AppDelegate.TmsID;
            return HttpCommunication.httpCommunicationWithURL(TMSURL.TrimEnd('/') + "/" + api.ToString(), dicParams);
        }
    }
}
