namespace BelmeTia.Common
{
    /// <summary>
    /// API operations of the payment server. PawConstant.MapAPINames maps each member name to its
    /// request path; NONE stands for "no API" in callers.
    /// </summary>
    public enum PawAPINames
    {
        NONE,
        URL_AUTH_TERMINAL_CPT,
        URL_AUTH_TERMINAL_EMV,
        URL_AUTH_USER_EMV,
        URL_AUTH_SESSION_EMV,
        URL_FORWARD_EMV,
        URL_PAYCARD_EMV,
        URL_PAY_DIGITAL_MONEY_DMPT,
        URL_FLOWSTATE_EMV,
        URL_COMMIT_BY_SIGN_EMV,
        URL_GET_PAYCARD_DATA_CPT,
        URL_GET_PAY_DIGITAL_MONEY_DATA_DMPT,
        URL_SEND_RECEIPT_MAIL_CPT,
        URL_FAULT_EMV,
        URL_SAVE_READER_LOG_EMV,
        URL_SEND_MAIL,
        URL_GET_DAILY_CARD_SALES_CPT,
        URL_GET_DAILY_DIGITAL_MONEY_SALES_CPT,
        URL_GET_TRAN_DATA_CPT,
        URL_GET_BRAND_RECEIPT_MESSAGE_CPT,
        URL_GET_SHOP_SETTINGS_CPT,
    }
}
