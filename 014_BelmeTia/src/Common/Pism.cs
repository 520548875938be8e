namespace BelmeTia.Common
{
    /// <summary>
    /// Card-status settings sent to the reader. EMVCore enables card events with CardStatus data
    /// "02"; "00" enables none, so no card type is read while the pay method is chosen.
    /// </summary>
    public static class Pism
    {
        public const string CARD_TYPE__ALL_IN_HIBIT = "00";
    }
}
