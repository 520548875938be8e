/*
 * Gives each device command name a fixed unsigned 32-bit code, so callers pick a command by name
 * while its number stays pinned.
 */
namespace EMVCore.TorvovanTerminal.TorvovanManager
{
    using EMVCore.Common;

    //
    // Summary:
    //     Commands that the MPI protocol understands and transmit, where information or
    //     data is transmitted to an attached device (card, display, keyboard).
    public enum MPICommandType : uint
    {
        /// <summary>
        /// Each value is written out, so adding or reordering members leaves the other codes
        /// unchanged.
        /// </summary>
        ResetDevice = 3489660928u,
        GetConfiguration = 3489726464u,
        /// <summary>
        /// GetData through StreamBinary sit below 15 million, and every other code here is above
        /// 3.4 billion.
        /// </summary>
        GetData = 13238272u,
        PutData = 14286848u,
        SelectFile = 10747904u,
        ReadBinary = 11534336u,
        UpdateBinary = 14024704u,
        StreamBinary = 14090240u,
        CardStatus = 3495952384u,
        /// <summary>
        /// KeyboardStatus and BatteryStatus differ by one, so codes must stay distinct, because a
        /// shared value would make the name for that value ambiguous.
        /// </summary>
        KeyboardStatus = 3496083455u,
        BatteryStatus = 3496083456u,
        DisplayText = 3523281025u,
        DisplayImage = 3536977921u,
        ConfigureImage = 3534749696u,
        PrintText = 3533766656u,
        PrintImage = 3533832192u,
        GetNumericData = 3523477505u,
        GetSecurePAN = 3529113601u,
        GetNextTransactionSequenceCounter = 3724673024u,
        StartTransaction = 3738238976u,
        ContinueTransaction = 3738304512u,
        Abort = 3506372608u,
        OnlinePIN = 3738566912u,
        SystemClock = 3490709504u,
        USBSerialDisconnect = 3502243840u,
        SystemLog = 3504406528u,
        P2PEStatus = 4007657472u,
        P2PEInitialize = 4007723008u,
        P2PEImport = 4007788544u,
        P2PEGetEncryptedData = 4007854080u,
    }
}
