namespace BelmeTia.Common
{
    /// <summary>
    /// Card-detected events the reader reports in tag DF4B while an IC sale is authorised. The
    /// reader's codes are not in the repository; these two are told apart from all others.
    /// </summary>
    public enum CardDetectedEvt : byte
    {
        MS_WAIT_MORE_DATA_AFTER_DISCREPANCY_CARD = 1,
        MS_CARD_DATA_READY_RETAINED = 2,
    }
}
