// Stand-in for the interop interfaces of the OPOS CashChanger common control (OposCashChanger_CCO),
// with only the members AxOPOSCashChanger forwards and the events it receives. The changer
// stand-in (stubs/CashChanger) implements IOPOSCashChanger and calls _IOPOSCashChangerEvents on the
// sinks advised on its connection point.
namespace AxOposCashChanger_CCO {
    using System.Runtime.InteropServices;

    public interface IOPOSCashChanger {
        int State { get; }
        bool Claimed { get; }
        int ResultCode { get; }
        int ResultCodeExtended { get; }
        int AsyncResultCode { get; }
        int AsyncResultCodeExtended { get; }
        int PowerState { get; }
        int DepositAmount { get; }
        string DepositCounts { get; }
        bool AsyncMode { get; set; }
        int CurrentExit { get; set; }
        bool DataEventEnabled { get; set; }
        bool DeviceEnabled { get; set; }
        bool FreezeEvents { get; set; }
        int PowerNotify { get; set; }
        int Open(string DeviceName);
        int Close();
        int ClaimDevice(int Timeout);
        int ReleaseDevice();
        int ClearInput();
        int DirectIO(int Command, ref int pData, ref string pString);
        int ReadCashCounts(ref string pCashCounts, ref bool pDiscrepancy);
        int BeginDeposit();
        int PauseDeposit(int Control);
        int FixDeposit();
        int EndDeposit(int Success);
        int DispenseChange(int Amount);
        int DispenseCash(string CashCounts);
    }

    [Guid("ccb9e012-b81e-11d2-ab74-0040054c3719")]
    public interface _IOPOSCashChangerEvents {
        void DataEvent(int Status);
        void DirectIOEvent(int EventNumber, ref int pData, ref string pString);
        void StatusUpdateEvent(int Data);
    }
}
