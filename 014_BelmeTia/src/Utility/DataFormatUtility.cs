using System;

namespace BelmeTia.Utility
{
    /// <summary>
    /// Formatting helpers for values read from the API's data tables.
    /// </summary>
    public static class DataFormatUtility
    {
        /// <summary>
        /// Null, DBNull and empty give string.Empty; any other value is returned as its text.
        /// </summary>
        public static string NullOrEmptyToEmpty(object value)
        {
            if (value == null || value == DBNull.Value)
            {
                return string.Empty;
            }
            return value.ToString();
        }
    }
}
