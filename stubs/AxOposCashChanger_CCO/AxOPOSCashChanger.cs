// Stand-in for the OPOS CashChanger ActiveX control (Common Control Object, OposCashChanger_CCO) and
// its Windows Forms wrapper AxOposCashChanger_CCO.AxOPOSCashChanger, which 012_IxneVik (mod57CashCommon,
// frmC1-C4/frmD1/D3 forms) and 008_LAUREL place on their forms. There is no COM and no cash machine here:
// the control keeps the changer's cash in memory. Only the members those programs call are present.
using System;
using System.Collections.Generic;
using System.Linq;

namespace AxOposCashChanger_CCO
{
    public class _IOPOSCashChangerEvents_DataEventEvent
    {
        public int status;
        public _IOPOSCashChangerEvents_DataEventEvent(int status) { this.status = status; }
    }

    public class _IOPOSCashChangerEvents_DirectIOEventEvent
    {
        public int eventNumber;
        public int pData;
        public string pString;
        public _IOPOSCashChangerEvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
        { this.eventNumber = eventNumber; this.pData = pData; this.pString = pString; }
    }

    public class _IOPOSCashChangerEvents_StatusUpdateEventEvent
    {
        public int data;
        public _IOPOSCashChangerEvents_StatusUpdateEventEvent(int data) { this.data = data; }
    }

    public delegate void _IOPOSCashChangerEvents_DataEventEventHandler(object sender, _IOPOSCashChangerEvents_DataEventEvent e);
    public delegate void _IOPOSCashChangerEvents_DirectIOEventEventHandler(object sender, _IOPOSCashChangerEvents_DirectIOEventEvent e);
    public delegate void _IOPOSCashChangerEvents_StatusUpdateEventEventHandler(object sender, _IOPOSCashChangerEvents_StatusUpdateEventEvent e);

    [System.Windows.Forms.AxHost.Clsid("{3b1c4a5e-2d8f-4c61-9a7e-5f0b6d2c8e14}")]
    public class AxOPOSCashChanger : System.Windows.Forms.AxHost
    {
        // OPOS result codes and states used here.
        const int OPOS_SUCCESS = 0, OPOS_E_CLOSED = 101, OPOS_E_CLAIMED = 102, OPOS_E_NOTCLAIMED = 103,
                  OPOS_E_DISABLED = 105, OPOS_E_ILLEGAL = 106, OPOS_E_EXTENDED = 114, OPOS_ECHAN_OVERDISPENSE = 201;
        const int OPOS_S_CLOSED = 1, OPOS_S_IDLE = 2;
        static readonly int[] Coins = { 1, 5, 10, 50, 100, 500 };
        static readonly int[] Bills = { 1000, 2000, 5000, 10000 };

        readonly SortedDictionary<int, int> cash = new SortedDictionary<int, int>();
        readonly SortedDictionary<int, int> deposit = new SortedDictionary<int, int>();
        bool opened, depositing;
        int resultCode, resultCodeExtended;

        public AxOPOSCashChanger() : base("3b1c4a5e-2d8f-4c61-9a7e-5f0b6d2c8e14")
        {
            foreach (int d in Coins.Concat(Bills)) { cash[d] = 0; deposit[d] = 0; }
        }

        // There is no ActiveX control to create off Windows; creating the handle would throw.
        protected override void CreateHandle() { }

        // Declared for the forms' handlers; with no machine, nothing raises them.
        public event _IOPOSCashChangerEvents_DataEventEventHandler DataEvent;
        public event _IOPOSCashChangerEvents_DirectIOEventEventHandler DirectIOEvent;
        public event _IOPOSCashChangerEvents_StatusUpdateEventEventHandler StatusUpdateEvent;

        public int ResultCode { get { return resultCode; } }
        public int ResultCodeExtended { get { return resultCodeExtended; } }
        public int AsyncResultCode { get { return 0; } }
        public int AsyncResultCodeExtended { get { return 0; } }
        public int CtlState { get { return opened ? OPOS_S_IDLE : OPOS_S_CLOSED; } }
        public bool Claimed { get; private set; }
        public bool DeviceEnabled { get; set; }
        public bool DataEventEnabled { get; set; }
        public bool FreezeEvents { get; set; }
        public bool AsyncMode { get; set; }
        public int CurrentExit { get; set; } = 1;
        public int PowerNotify { get; set; }
        public int PowerState { get { return opened ? 2001 : 2000; } }   // PS_ONLINE / PS_UNKNOWN
        public int DepositAmount { get { return deposit.Sum(p => p.Key * p.Value); } }
        public string DepositCounts { get { return Counts(deposit); } }

        int Result(int code, int extended = 0) { resultCode = code; resultCodeExtended = extended; return code; }
        int Ready()
        {
            if (!opened) return Result(OPOS_E_CLOSED);
            if (!Claimed) return Result(OPOS_E_NOTCLAIMED);
            if (!DeviceEnabled) return Result(OPOS_E_DISABLED);
            return OPOS_SUCCESS;
        }

        public int Open(string deviceName) { opened = true; return Result(OPOS_SUCCESS); }
        public int Close() { opened = false; Claimed = false; DeviceEnabled = false; depositing = false; return Result(OPOS_SUCCESS); }
        public int ClaimDevice(int timeout) { if (!opened) return Result(OPOS_E_CLOSED); Claimed = true; return Result(OPOS_SUCCESS); }
        public int ReleaseDevice() { if (!Claimed) return Result(OPOS_E_NOTCLAIMED); Claimed = false; DeviceEnabled = false; return Result(OPOS_SUCCESS); }
        public int ClearInput() { return Result(opened ? OPOS_SUCCESS : OPOS_E_CLOSED); }

        // No vendor commands exist here; the call succeeds and leaves pData/pString as given.
        public int DirectIO(int command, ref int pData, ref string pString) { return Result(opened ? OPOS_SUCCESS : OPOS_E_CLOSED); }

        public int ReadCashCounts(ref string cashCounts, ref bool discrepancy)
        {
            int r = Ready(); if (r != OPOS_SUCCESS) return r;
            cashCounts = Counts(cash); discrepancy = false;
            return Result(OPOS_SUCCESS);
        }

        public int BeginDeposit()
        {
            int r = Ready(); if (r != OPOS_SUCCESS) return r;
            foreach (int d in deposit.Keys.ToList()) deposit[d] = 0;
            depositing = true;
            return Result(OPOS_SUCCESS);
        }
        public int PauseDeposit(int control) { return Result(depositing ? OPOS_SUCCESS : OPOS_E_ILLEGAL); }
        public int FixDeposit() { return Result(depositing ? OPOS_SUCCESS : OPOS_E_ILLEGAL); }

        // 1 = CHAN_DEPOSIT_CHANGE, 2 = NOCHANGE: the money goes into the changer; 3 = REPAY: it is handed back.
        public int EndDeposit(int success)
        {
            if (!depositing) return Result(OPOS_E_ILLEGAL);
            if (success != 3) foreach (var p in deposit) cash[p.Key] += p.Value;
            depositing = false;
            return Result(OPOS_SUCCESS);
        }

        // Pays out the amount with the largest denominations first, from what the changer holds.
        public int DispenseChange(int amount)
        {
            int r = Ready(); if (r != OPOS_SUCCESS) return r;
            var take = new Dictionary<int, int>();
            foreach (int d in cash.Keys.Reverse())
            {
                int n = Math.Min(amount / d, cash[d]);
                take[d] = n; amount -= n * d;
            }
            if (amount != 0) return Result(OPOS_E_EXTENDED, OPOS_ECHAN_OVERDISPENSE);
            foreach (var p in take) cash[p.Key] -= p.Value;
            return Result(OPOS_SUCCESS);
        }

        // cashCounts as "1:n,5:n,...;1000:n,..." (coins before ';', bills after).
        public int DispenseCash(string cashCounts)
        {
            int r = Ready(); if (r != OPOS_SUCCESS) return r;
            var take = new Dictionary<int, int>();
            foreach (string item in cashCounts.Split(',', ';'))
            {
                string[] kv = item.Split(':');
                int d, n;
                if (kv.Length != 2 || !int.TryParse(kv[0], out d) || !int.TryParse(kv[1], out n) || !cash.ContainsKey(d) || n < 0)
                    return Result(OPOS_E_ILLEGAL);
                take[d] = (take.ContainsKey(d) ? take[d] : 0) + n;
            }
            if (take.Any(p => cash[p.Key] < p.Value)) return Result(OPOS_E_EXTENDED, OPOS_ECHAN_OVERDISPENSE);
            foreach (var p in take) cash[p.Key] -= p.Value;
            return Result(OPOS_SUCCESS);
        }

        static string Counts(IDictionary<int, int> c)
        {
            return string.Join(",", Coins.Select(d => d + ":" + c[d])) + ";" + string.Join(",", Bills.Select(d => d + ":" + c[d]));
        }
    }
}
