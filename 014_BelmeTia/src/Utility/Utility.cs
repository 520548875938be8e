namespace BelmeTia.Utility
{
    /// <summary>
    /// Default values of the basic settings, looked up by V. The values are hidden from a reader
    /// in the product (they are not in the repository); none is decoded or made up: D returns the
    /// member's name.
    /// </summary>
    public static class Utility
    {
        public enum V
        {
            AppLogin,
            DefSessionExpiryTime,
        }

        public static string D(V value)
        {
            return value.ToString();
        }
    }
}
