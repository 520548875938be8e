using System;

namespace EMVCore.TorvovanTerminal.Others.Utility
{
    public static class StringUtility
    {
        public static readonly string NUMBER_FORMAT_0000000000 = "0000000000";

        /// <summary>
        /// A yyyyMMdd or yyyyMMddHHmmss text (as the payment server sends) as a date.
        /// </summary>
        public static DateTime ConvertToDateTime(string value)
        {
            return DateTime.ParseExact(value, value.Length > 8 ? "yyyyMMddHHmmss" : "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// The value's text; null gives an empty string.
        /// </summary>
        public static string ConvertToString(object value)
        {
            return value == null ? string.Empty : value.ToString();
        }

        /// <summary>
        /// The local time moved by dateDiff seconds (the reader's clock offset), in format.
        /// </summary>
        public static string GetDateStringFrom(long dateDiff, string format)
        {
            return DateTime.Now.AddSeconds(dateDiff).ToString(format);
        }
    }
}
