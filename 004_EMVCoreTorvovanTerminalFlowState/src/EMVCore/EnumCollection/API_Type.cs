namespace EMVCore.EnumCollection
{
    /// <summary>
    /// Server APIs whose error replies are shown by name.
    /// </summary>
    public enum API_Type
    {
        NMG_Set_Date_Time
    }
}
