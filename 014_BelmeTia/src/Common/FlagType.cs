namespace BelmeTia.Common
{
    /// <summary>
    /// Flag values of the API replies ("0"/"1", as HttpPawConstant's *_FLG values).
    /// </summary>
    public static class FlagType
    {
        public const string FALSE = "0";
    }
}
