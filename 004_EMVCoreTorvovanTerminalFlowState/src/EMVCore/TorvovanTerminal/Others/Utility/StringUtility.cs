using System;

namespace EMVCore.TorvovanTerminal.Others.Utility
{
    public static class StringUtility
    {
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
