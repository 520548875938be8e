namespace EMVCore.TorvovanTerminal.FlowState.Common.RKI
{
    /// <summary>
    /// Reader files of the remote key injection, and the SELECT FILE P1 for writing them.
    /// </summary>
    public static class FileType
    {
        // Read from the reader
        public const string VSDCrecAuthSig = "VSDCrecAuthSig";
        public const string VSDCrecAPDU = "VSDCrecAPDU";
        public const string VSDCrecTempKeyLoad = "VSDCrecTempKeyLoad";
        public const string VSDCrecSuggIKSN = "VSDCrecSuggIKSN";

        // Written to the reader
        public const string VSDCgenHSMCert = "VSDCgenHSMCert";
        public const string VSDCgenKBPK = "VSDCgenKBPK";
        public const string VSDCgenKBPKPKCS1WoOID = "VSDCgenKBPKPKCS1WoOID";
        public const string TorvovanKeyContainerE12Device = "TorvovanKeyContainerE12Device";
        public const string VSDCgenDUKPTIKSN = "VSDCgenDUKPTIKSN";

        /// <summary>
        /// SELECT FILE P1 that creates (truncates) the file for writing.
        /// </summary>
        public const string EMV_KP_Dll = "1";
    }
}
