// Stand-in for the automatic cash changer (the Glory or LAUREL machine together with its OPOS
// service object), which this machine does not have. AxOposCashChanger_CCO.AxOPOSCashChanger finds
// it without COM: it asks Microsoft.VisualBasic's CreateObject for its control's CLSID, which Mono
// matches against the [ProgId] below.
// The changer keeps its cash per denomination in a text file, so that every program on the machine
// (012, 008, 011) sees the same changer: the path in CASHCHANGER_FILE, else C:\OPOS\CashChanger.txt
// (under Mono one file of that name in the working folder), in the OPOS counts form
// "1:n,5:n,10:n,50:n,100:n,500:n;1000:n,2000:n,5000:n,10000:n"; with no file the changer is empty.
// Cash is put in by writing that form to the same path with ".in" for ".txt": while a deposit is
// open the changer takes the file, adds the cash to the deposit and raises DataEvent; a
// denomination it does not know is rejected (reject flag, DirectIOEvent 205/206).
// Change is paid from 10000, 5000, 1000 and the coins; 2000 notes go to the safe (no cassette).
// Only the members and DirectIO commands the programs call are present.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using AxOposCashChanger_CCO;

namespace CashChanger
{
    [ProgId("{3b1c4a5e-2d8f-4c61-9a7e-5f0b6d2c8e14}")]
    [ClassInterface(ClassInterfaceType.None)]
    public class Changer : IOPOSCashChanger, IConnectionPointContainer, IConnectionPoint
    {
        // OPOS result codes, states and values used here.
        const int SUCCESS = 0, E_CLOSED = 101, E_NOTCLAIMED = 103, E_DISABLED = 105, E_ILLEGAL = 106, E_BUSY = 113, E_EXTENDED = 114;
        const int ECHAN_OVERDISPENSE = 201, S_CLOSED = 1, S_IDLE = 2, S_BUSY = 3, PN_ENABLED = 1, PS_UNKNOWN = 2000, PS_ONLINE = 2001;
        const int DEPOSIT_PAUSE = 11, DEPOSIT_REPAY = 3, STATUS_EMPTY = 11, STATUS_NEAREMPTY = 12, STATUS_EMPTYOK = 13;
        // Counts per denomination at which a cassette is near empty (below), near full and full.
        const int NEAR_EMPTY = 10, NEAR_FULL = 180, FULL = 200;
        static readonly int[] Coins = { 1, 5, 10, 50, 100, 500 }, Bills = { 1000, 2000, 5000, 10000 };
        static readonly int[] ChangeOrder = { 10000, 5000, 1000, 500, 100, 50, 10, 5, 1 };
        // Bit of each cassette in the masks of DirectIO 501-504 (the 2000 notes have no cassette).
        static readonly Dictionary<int, int> MaskBit = new Dictionary<int, int> {
            { 10000, 11 }, { 5000, 10 }, { 1000, 8 }, { 500, 5 }, { 100, 4 }, { 50, 3 }, { 10, 2 }, { 5, 1 }, { 1, 0 } };

        // The machine, shared by every control of this process.
        static readonly SortedDictionary<int, int> cash = Empty(), deposit = Empty(), lastOut = Empty();
        static bool depositing, paused, fixedDeposit, reject;

        readonly Dictionary<int, _IOPOSCashChangerEvents> sinks = new Dictionary<int, _IOPOSCashChangerEvents>();
        readonly System.Windows.Forms.Timer tray = new System.Windows.Forms.Timer { Interval = 200 };
        bool opened, enabled;
        int lastCookie, lastStatus;

        public Changer()
        {
            // Started by Open, on the form's thread: the inserted cash is taken in that thread's message loop.
            tray.Tick += (s, e) => TakeInsertedCash();
        }

        static SortedDictionary<int, int> Empty() => new SortedDictionary<int, int>(Coins.Concat(Bills).ToDictionary(d => d, d => 0));
        static string StatePath => Environment.GetEnvironmentVariable("CASHCHANGER_FILE") ?? @"C:\OPOS\CashChanger.txt";
        static string Format(IDictionary<int, int> c) =>
            string.Join(",", Coins.Select(d => d + ":" + c[d])) + ";" + string.Join(",", Bills.Select(d => d + ":" + c[d]));

        /// <summary>Reads "d:n" items separated by ',' or ';'; false on an item that is not two numbers.</summary>
        static bool Parse(string text, out List<KeyValuePair<int, int>> items)
        {
            items = new List<KeyValuePair<int, int>>();
            foreach (string item in text.Split(',', ';').Select(s => s.Trim()).Where(s => s != ""))
            {
                string[] kv = item.Split(':');
                if (kv.Length != 2 || !int.TryParse(kv[0], out int d) || !int.TryParse(kv[1], out int n) || n < 0) return false;
                items.Add(new KeyValuePair<int, int>(d, n));
            }
            return true;
        }

        static void Load()
        {
            foreach (int d in cash.Keys.ToList()) cash[d] = 0;
            if (File.Exists(StatePath) && Parse(File.ReadAllText(StatePath), out var items))
                foreach (var p in items.Where(p => cash.ContainsKey(p.Key))) cash[p.Key] = p.Value;
        }

        static void Save()
        {
            string dir = Path.GetDirectoryName(StatePath);
            if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
            File.WriteAllText(StatePath, Format(cash));
        }

        /// <summary>0 empty, 1 near empty, 2 normal, 3 near full, 4 full.</summary>
        static char Status(int d)
        {
            int n = cash[d];
            return n == 0 ? '0' : n < NEAR_EMPTY ? '1' : n >= FULL ? '4' : n >= NEAR_FULL ? '3' : '2';
        }

        static int Mask(char status) => MaskBit.Where(p => Status(p.Key) == status).Sum(p => 1 << p.Value);

        public int State => !opened ? S_CLOSED : depositing ? S_BUSY : S_IDLE;
        public bool Claimed { get; private set; }
        public int ResultCode { get; private set; }
        public int ResultCodeExtended { get; private set; }
        public int AsyncResultCode => 0;
        public int AsyncResultCodeExtended => 0;
        public int PowerState => enabled ? PS_ONLINE : PS_UNKNOWN;
        public int DepositAmount => deposit.Sum(p => p.Key * p.Value);
        public string DepositCounts => Format(deposit);
        public bool AsyncMode { get; set; }
        public int CurrentExit { get; set; } = 1;
        public bool DataEventEnabled { get; set; }
        public bool FreezeEvents { get; set; }
        public int PowerNotify { get; set; }
        public bool DeviceEnabled
        {
            get => enabled;
            set
            {
                if (!Claimed) { R(E_NOTCLAIMED); return; }
                enabled = value;
                R(SUCCESS);
                if (value && PowerNotify == PN_ENABLED) foreach (var s in Sinks()) s.StatusUpdateEvent(PS_ONLINE);
            }
        }

        int R(int code, int extended = 0) { ResultCode = code; ResultCodeExtended = extended; return code; }
        /// <summary>SUCCESS when the device is open, claimed and enabled, else the error (also in ResultCode).</summary>
        int Check() => R(!opened ? E_CLOSED : !Claimed ? E_NOTCLAIMED : !enabled ? E_DISABLED : SUCCESS);
        IEnumerable<_IOPOSCashChangerEvents> Sinks() => FreezeEvents ? Enumerable.Empty<_IOPOSCashChangerEvents>() : sinks.Values.ToList();

        public int Open(string DeviceName)
        {
            if (opened) return R(E_ILLEGAL);
            opened = true;
            tray.Start();
            Load();
            return R(SUCCESS);
        }
        public int Close()
        {
            if (!opened) return R(E_CLOSED);
            opened = Claimed = enabled = false;
            tray.Stop();
            return R(SUCCESS);
        }
        public int ClaimDevice(int Timeout)
        {
            if (!opened) return R(E_CLOSED);
            Claimed = true;
            return R(SUCCESS);
        }
        public int ReleaseDevice()
        {
            if (!Claimed) return R(E_NOTCLAIMED);
            Claimed = enabled = false;
            return R(SUCCESS);
        }
        public int ClearInput() => R(opened ? SUCCESS : E_CLOSED);

        public int ReadCashCounts(ref string pCashCounts, ref bool pDiscrepancy)
        {
            if (Check() != SUCCESS) return ResultCode;
            pCashCounts = Format(cash);
            pDiscrepancy = false;
            return SUCCESS;
        }

        public int BeginDeposit()
        {
            if (Check() != SUCCESS) return ResultCode;
            // A deposit still open (from this or an earlier screen) keeps the changer busy.
            if (depositing) return R(E_BUSY);
            foreach (int d in deposit.Keys.ToList()) deposit[d] = 0;
            depositing = true;
            paused = fixedDeposit = false;
            if (reject)
            {
                reject = false;
                foreach (int ev in new[] { 205, 206 }) { int data = 0; string text = ""; foreach (var s in Sinks()) s.DirectIOEvent(ev, ref data, ref text); }
            }
            return SUCCESS;
        }
        public int PauseDeposit(int Control)
        {
            if (!depositing) return R(E_ILLEGAL);
            paused = Control == DEPOSIT_PAUSE;
            return R(SUCCESS);
        }
        public int FixDeposit()
        {
            if (!depositing) return R(E_ILLEGAL);
            fixedDeposit = true;
            return R(SUCCESS);
        }
        /// <summary>1 (change) and 2 (no change) keep the cash in the changer; 3 (repay) gives it back.</summary>
        public int EndDeposit(int Success)
        {
            if (!depositing || !fixedDeposit) return R(E_ILLEGAL);
            foreach (int d in deposit.Keys)
                if (Success == DEPOSIT_REPAY) lastOut[d] = deposit[d]; else cash[d] += deposit[d];
            depositing = false;
            Changed();
            return R(SUCCESS);
        }

        /// <summary>Pays the amount from the largest denominations the changer holds.</summary>
        public int DispenseChange(int Amount)
        {
            if (Check() != SUCCESS) return ResultCode;
            if (Amount < 0) return R(E_ILLEGAL);
            var take = Empty();
            foreach (int d in ChangeOrder)
            {
                take[d] = Math.Min(Amount / d, cash[d]);
                Amount -= take[d] * d;
            }
            return Amount != 0 ? R(E_EXTENDED, ECHAN_OVERDISPENSE) : Pay(take);
        }

        /// <summary>Pays the counts asked, in the OPOS counts form.</summary>
        public int DispenseCash(string CashCounts)
        {
            if (Check() != SUCCESS) return ResultCode;
            if (!Parse(CashCounts, out var items) || items.Any(p => !cash.ContainsKey(p.Key))) return R(E_ILLEGAL);
            var take = Empty();
            foreach (var p in items) take[p.Key] += p.Value;
            return take.Any(p => cash[p.Key] < p.Value) ? R(E_EXTENDED, ECHAN_OVERDISPENSE) : Pay(take);
        }

        int Pay(IDictionary<int, int> take)
        {
            foreach (var p in take) { cash[p.Key] -= p.Value; lastOut[p.Key] = p.Value; }
            Changed();
            return R(SUCCESS);
        }

        /// <summary>
        /// 10: status text (pData 1: reject flag at 10, coins 500..1 at 49-54; pData 128: notes
        /// 10000, 5000, 2000, 1000 at 9-12); 18: deposit mode; 9, 901: collect all; 1043, 902: collect
        /// the coins; 501/504/502/503: masks of full/near-full/empty/near-empty cassettes;
        /// 1008: counts of the last payout or collection.
        /// </summary>
        public int DirectIO(int Command, ref int pData, ref string pString)
        {
            if (Check() != SUCCESS) return ResultCode;
            switch (Command)
            {
                case 10:
                    char[] text = new string('0', 64).ToCharArray();
                    if (pData == 1)
                    {
                        text[9] = reject ? '1' : '0';
                        for (int i = 0; i < 6; i++) text[48 + i] = Status(Coins[5 - i]);
                    }
                    else if (pData == 128)
                    {
                        text[8] = Status(10000); text[9] = Status(5000); text[10] = '5'; text[11] = Status(1000);
                    }
                    else return R(E_ILLEGAL);
                    pString = new string(text);
                    break;
                case 18:
                    break;
                case 9: case 901:
                    Collect(Coins.Concat(Bills));
                    break;
                case 1043: case 902:
                    Collect(Coins);
                    break;
                case 501: pData = Mask('4'); break;
                case 504: pData = Mask('3'); break;
                case 502: pData = Mask('0'); break;
                case 503: pData = Mask('1'); break;
                case 1008:
                    pString = Format(lastOut);
                    break;
                default:
                    return R(E_ILLEGAL);
            }
            return R(SUCCESS);
        }

        void Collect(IEnumerable<int> denominations)
        {
            foreach (int d in lastOut.Keys.ToList()) lastOut[d] = 0;
            foreach (int d in denominations) { lastOut[d] = cash[d]; cash[d] = 0; }
            Changed();
        }

        /// <summary>Saves the cash and tells the application when the empty state of the cassettes changes.</summary>
        void Changed()
        {
            Save();
            string all = string.Concat(MaskBit.Keys.Select(Status));
            int status = all.Contains('0') ? STATUS_EMPTY : all.Contains('1') ? STATUS_NEAREMPTY : STATUS_EMPTYOK;
            if (status != lastStatus) foreach (var s in Sinks()) s.StatusUpdateEvent(status);
            lastStatus = status;
        }

        /// <summary>The cash tray: takes what was put in while a deposit is open and counting.</summary>
        void TakeInsertedCash()
        {
            string path = Path.ChangeExtension(StatePath, ".in");
            if (!opened || !enabled || !depositing || paused || fixedDeposit || !File.Exists(path)) return;
            string text = File.ReadAllText(path);
            File.Delete(path);
            if (!Parse(text, out var items)) return;
            foreach (var p in items)
            {
                if (deposit.ContainsKey(p.Key)) { deposit[p.Key] += p.Value; continue; }
                reject = true;
                int data = 1; string none = "";
                foreach (var s in Sinks()) s.DirectIOEvent(p.Key >= 1000 ? 205 : 206, ref data, ref none);
            }
            if (DataEventEnabled) foreach (var s in Sinks()) s.DataEvent(0);
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotImplementedException();
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) => ppCP = this;
        public void GetConnectionInterface(out Guid pIID) => pIID = typeof(_IOPOSCashChangerEvents).GUID;
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => ppCPC = this;
        public void Advise(object pUnkSink, out int pdwCookie) => sinks[pdwCookie = ++lastCookie] = (_IOPOSCashChangerEvents)pUnkSink;
        public void Unadvise(int dwCookie) => sinks.Remove(dwCookie);
        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotImplementedException();
    }
}
