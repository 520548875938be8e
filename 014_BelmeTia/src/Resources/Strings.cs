namespace BelmeTia.Resources
{
    /// <summary>
    /// Text table of the module, looked up by the numeric keys the code passes. The texts behind
    /// those keys are not in the repository (the keys stand for hidden strings), so none is
    /// decoded or made up: GetString returns the key itself.
    /// </summary>
    public static class Strings
    {
        public static string GetString(string key)
        {
            return key;
        }
    }
}
