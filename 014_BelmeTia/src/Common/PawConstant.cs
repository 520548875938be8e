/*
 * Holds fixed strings used across the app: transaction operation names, local file and folder
 * names, and a lookup table from each PawAPINames member to its server path. The table lives in
 * one static field that stays null until the first call to MapAPINames, which builds it once;
 * every later call returns the same dictionary. GetApiName is the only public way into the table.
 * It turns the enum value into its member name and uses that name as the key.
 */
using EMVCore.TorvovanTerminal;
using EMVCore.TorvovanTerminal.FlowState;
using BelmeTia.PawAPI.Model;
using System;
using System.Collections.Generic;

namespace BelmeTia.Common
{
    public static class PawConstant
    {
        /// <summary>
        /// Operation names kept as const, so callers that use them get the literal compiled into
        /// their own assembly; a changed value only reaches them when they are rebuilt.
        /// </summary>
        public const string DEFAULT_CHECK = "CHECK";
        public const string DEFAULT_CAPTURE = "CAPTURE";
        public const string DEFAULT_VOID = "VOID";
        public const string DEFAULT_RETURN = "RETURN";
        public const string DEFAULT_FAULT = "FAULT";
        public const string DEFAULT_SIGN = "SIGN";

        /// <summary>
        /// Cache for the path table, shared by every caller; null means it has not been built yet,
        /// so read it only through MapAPINames.
        /// </summary>
        private static Dictionary<string, string> mapAPINames = null;

        /// <summary>
        /// Internal, so only code in this assembly can read it, unlike the public fields around it.
        /// </summary>
        internal static readonly string TORVOVAN_NAME = "TORVOVAN";
        public static readonly string HTTP_USER_NAME = "YOUR_HTTP_USER_NAME";
        public static readonly string HTTP_PASSWORD = "YOUR_HTTP_PASSWORD";
        /// <summary>
        /// File and folder names with no directory part; whoever uses them decides which folder
        /// they are joined to.
        /// </summary>
        public static readonly string UPDATE_LOG = "UpdateLog.txt";
        public static readonly string SETTING_CORE_FILE_NAME = "PawAppSettings.txt";
        public static readonly string SETTING_FILE_NAME = "AppSettings.txt";
        public static readonly string MSI_FILE_NAME = "Update.msi";
        public static readonly string EXE_FILE_NAME = "Update.exe";
        public static readonly string DOWNLOAD_ADD_DIRECTORY = @"PAW_Update";
        /// <summary>
        /// Result codes, support address and financial institution name: their values are not in
        /// the repository, so each holds its own name.
        /// </summary>
        public static readonly string DEFAULT_RESULT_OK = "DEFAULT_RESULT_OK";
        public static readonly string DEFAULT_RESULT_OK_NET = "DEFAULT_RESULT_OK_NET";
        public static readonly string SUPPORT_MAIL = "SUPPORT_MAIL";
        public static readonly string financialOrgName = "financialOrgName";

        /// <summary>
        /// Builds the path table on first use and returns the cached instance after that. Keys are
        /// enum member names as strings, not the enum values themselves.
        /// </summary>
        private static Dictionary<string, string> MapAPINames()
        {
            // The table is filled only when the field is null, so the assignments below run once
            // per process unless something resets the field.
            if (mapAPINames == null)
            {
                mapAPINames = new Dictionary<string, string>();
                // Indexer assignment rather than Add, so if two enum members ever produced the
                // same name the later line would overwrite the earlier one instead of throwing.
                // For example, the key "URL_AUTH_TERMINAL_CPT" maps to the path on this line.
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_AUTH_TERMINAL_CPT)] = "/pay-api/index.php/web_api_cpt/authTerminal";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_AUTH_TERMINAL_EMV)] = "/pay-api/index.php/web_api_emv/authTerminal";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_AUTH_USER_EMV)] = "/pay-api/index.php/web_api_emv/authUser";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_AUTH_SESSION_EMV)] = "/pay-api/index.php/web_api_emv/authSession";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_FORWARD_EMV)] = "/pay-api/index.php/web_api_emv/forwardRequestEMV";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_PAYCARD_EMV)] = "/pay-api/index.php/web_api_emv/payCard";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_PAY_DIGITAL_MONEY_DMPT)] =
                    "/pay-api/index.php/web_api_dmpt/payDigitalMoney";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_FLOWSTATE_EMV)] =
                    "/pay-api/index.php/web_api_emv/setTransactionState";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_COMMIT_BY_SIGN_EMV)] =
                    "/pay_api/index.php/web_api_emv/commitBySigning";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_GET_PAYCARD_DATA_CPT)] =
                    "/pay_api/index.php/web_api_cpt/getPaymentData";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_GET_PAY_DIGITAL_MONEY_DATA_DMPT)] =
                    "/pay_api/index.php/web_api_dmpt/getPaymentData";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_SEND_RECEIPT_MAIL_CPT)] =
                    "/pay_api/index.php/web_api_cpt/outputReceipt";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_FAULT_EMV)] =
                    "/pay-api/index.php/web_api_emv/faultTerminal";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_SAVE_READER_LOG_EMV)] =
                    "/pay-api/index.php/web_api_emv/saveReaderData";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_SEND_MAIL)] =
                    "/pay-api/index.php/web_api_sys/sendMail";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_GET_DAILY_CARD_SALES_CPT)] =
                    "/pay_api/index.php/web_api_cpt/getCardSaleData";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_GET_DAILY_DIGITAL_MONEY_SALES_CPT)] =
                    "/pay_api/index.php/web_api_cpt/getDigitalMoneySaleData";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_GET_TRAN_DATA_CPT)] =
                    "/pay-api/index.php/web_api_cpt/getTransactionInfo";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_GET_BRAND_RECEIPT_MESSAGE_CPT)] =
                    "/pay-api/index.php/web_api_cpt/getBrandReceiptMessage";
                mapAPINames[Enum.GetName(typeof(PawAPINames), PawAPINames.URL_GET_SHOP_SETTINGS_CPT)] =
                    "/pay-api/index.php/web_api_cpt/getShopSettings";
            }
            return mapAPINames;
        }

        /// <summary>
        /// Resolves an enum value to its path. For example, PawAPINames.URL_FORWARD_EMV becomes the
        /// name "URL_FORWARD_EMV", which is then looked up in the table.
        /// </summary>
        public static string GetApiName(PawAPINames name)
        {
            // A member with no row above throws KeyNotFoundException. A number that is not a
            // defined member makes Enum.GetName return null, and a null key makes the Dictionary
            // indexer throw ArgumentNullException.
            return MapAPINames()[Enum.GetName(typeof(PawAPINames), name)];
        }
    }
}
