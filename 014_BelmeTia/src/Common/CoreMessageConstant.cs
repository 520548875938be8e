namespace BelmeTia.Common
{
    /// <summary>
    /// Message keys passed to CoreMessage.GetMessage; each key is its own name.
    /// </summary>
    public static class CoreMessageConstant
    {
        public const string CM9_00 = "CM9_00";
        public const string CM9_02 = "CM9_02";
        public const string CM9_05 = "CM9_05";
        public const string CM9_08 = "CM9_08";
        public const string CM4_02 = "CM4_02";
        public const string CM_FORWARD_CONNECTING = "CM_FORWARD_CONNECTING";
        public const string CM_FORWARD_CONNECTION_ERROR = "CM_FORWARD_CONNECTION_ERROR";
    }
}
