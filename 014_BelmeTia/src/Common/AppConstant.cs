namespace BelmeTia.Common
{
    /// <summary>
    /// Keys of the forwardRequestEMV reply (their names are not in the repository; each key is its
    /// own name) and the format of the expired-card message: server message, line break, then the
    /// CM9_08 text.
    /// </summary>
    public static class AppConstant
    {
        public const string KEY_PAY_METHOD = "KEY_PAY_METHOD";
        public const string KEY_PAY_TIMES = "KEY_PAY_TIMES";
        public const string DEFAULT_04 = "{0}{1}{2}";
    }
}
