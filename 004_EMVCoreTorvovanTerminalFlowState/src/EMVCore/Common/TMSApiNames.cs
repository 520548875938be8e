/*
 * Gives five TMS URL names fixed integer values, zero through four.
 */
namespace EMVCore.Common
{
    public enum TMSApiNames
    {
        URL_TMS_GET_REQUIRED_ENV = 0,
        URL_TMS_CHECK_CONF = 1,
        URL_TMS_GET_SYSTIME = 2,
        URL_TMS_REQUEST_RKI = 3,
        URL_TMS_DOWNLOAD_FILE = 4,
    }
}
