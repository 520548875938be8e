namespace BelmeTia.Common
{
    /// <summary>
    /// Keys of the authUser reply read at login and password change. The API's key names are not
    /// in the repository; each key is its own name.
    /// </summary>
    public static class PawHttpDataKey
    {
        public const string SessionID = "SessionID";
        public const string ShopName = "ShopName";
        public const string UserName = "UserName";
        public const string BranchName = "BranchName";
        public const string Tel = "Tel";
        public const string AutoCharge = "AutoCharge";
        public const string PrivilegeOfAppLink = "PrivilegeOfAppLink";
        public const string PaymentType = "PaymentType";
        public const string ProcessingTime = "ProcessingTime";
        public const string TMSInfo = "TMSInfo";
        public const string IsSendReaderLog = "IsSendReaderLog";
    }
}
