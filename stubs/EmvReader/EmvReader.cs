// Stand-in for the EMV card reader (device), the MIURA / MP200-class reader that 004 EMVCore's
// EAManager drives with MPI commands over a serial port; the device itself cannot be had. It opens
// the device end of a pseudo-terminal pair (see run.sh) and answers each command frame
// (NAD PCB LEN | CLA INS P1 P2 [Lc data] [Le] | LRC, as MPICommandCreater builds it) with a frame
// NAD PCB LEN | body SW1 SW2 | LRC (PCB 0x40 unsolicited, 0x01 chained part), built from what was
// sent and from a simulated card. Unsolicited E6 notices: C3 00 powered on (repeated while idle,
// since a pseudo-terminal does not tell when the program opens its end), C3 04 rebooting,
// C3 02 with DFA102 PIN entry status. Card data, SRED data and the online PIN block are test
// values; SRED data and PIN block are 3DES-encrypted under the test key below (no DUKPT).
// Start: run.sh [options]; options: --port PATH --card ic|swipe|none --card-file PATH --pan DIGITS
// --expiry YYMM --name TEXT --pin DIGITS|none --limit AMOUNT --serial TEXT --battery PERCENT
// --mpi-version TEXT --os-version TEXT --config NAME=VERSION (repeatable) --no-keys
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using System.Threading;

namespace EmvReader
{
    public static class Reader
    {
        class Command { public byte P1, P2; public byte[] Data = new byte[0]; }

        class Reply
        {
            public byte[] Body = new byte[0];
            public byte Sw1 = 0x90, Sw2 = 0x00;
            public List<byte[]> Before = new List<byte[]>(), After = new List<byte[]>();
        }

        // Options (test values).
        static string portPath = "/tmp/ttyEMV0", cardFile, card = "ic", pan = "4111111111111111", expiry = "3012";
        static string holder = "TEST/CARDHOLDER", pin = "1234", serial = "852-000-001", mpiVersion = "1-46", osVersion = "7-6";
        static long limit = long.MaxValue;
        static byte battery = 80, p2peStatus = 0x07;
        static readonly List<KeyValuePair<string, string>> configs = new List<KeyValuePair<string, string>>();

        static readonly byte[] TestKey = Hex("0123456789ABCDEFFEDCBA9876543210");
        static readonly byte[] Aid = Hex("A0000000031010");

        static Stream port;
        static readonly BlockingCollection<Tuple<int, byte[]>> outbox = new BlockingCollection<Tuple<int, byte[]>>();
        static readonly Dictionary<int, Func<Command, Reply>> table = new Dictionary<int, Func<Command, Reply>>();
        static readonly Dictionary<string, List<byte>> files = new Dictionary<string, List<byte>>();
        static readonly List<string> log = new List<string>();
        static readonly Random random = new Random();
        static string selected;
        static int streamOffset, streamRemaining;
        static TimeSpan clockOffset;
        static DateTime lastCommand = DateTime.MinValue, silentUntil = DateTime.MinValue;
        static volatile bool waitingForCard;
        static byte[] sredKey = TestKey;
        static uint ksnCounter;
        static ushort atc;

        // The transaction between START TRANSACTION and its end (second CONTINUE, ABORT or RESET).
        static volatile bool inTransaction;
        static int generateAC;
        static long amount;
        static byte[] txDate, txTime, txType, tvr, unpredictable;

        public static void Main(string[] args)
        {
            for (int i = 0; i < args.Length; i++)
            {
                if (args[i] == "--no-keys") { p2peStatus = 0x01; continue; }
                string v = i + 1 < args.Length ? args[i + 1] : "";
                switch (args[i++])
                {
                    case "--port": portPath = v; break;
                    case "--card": card = v; break;
                    case "--card-file": cardFile = v; break;
                    case "--pan": pan = v; break;
                    case "--expiry": expiry = v; break;
                    case "--name": holder = v; break;
                    case "--pin": pin = v; break;
                    case "--limit": limit = long.Parse(v); break;
                    case "--serial": serial = v; break;
                    case "--battery": battery = byte.Parse(v); break;
                    case "--mpi-version": mpiVersion = v; break;
                    case "--os-version": osVersion = v; break;
                    case "--config": configs.Add(new KeyValuePair<string, string>(v.Split('=')[0], v.Split('=')[1])); break;
                    default: Console.Error.WriteLine("unknown option " + args[i - 1]); return;
                }
            }
            if (configs.Count == 0) configs.Add(new KeyValuePair<string, string>("emv.cfg", "1"));

            table[0xD000] = ResetDevice;
            table[0xD001] = GetConfiguration;
            table[0xD060] = CardStatus;
            table[0xD062] = c => Ok(Tlv(0xE1, Tlv(0xDFA209, new byte[] { 0x00 }), Tlv(0xDFA20A, new[] { battery })));
            table[0xD010] = SystemClock;
            table[0xD0E1] = SystemLog;
            table[0xD0FF] = Abort;
            table[0xD201] = c => { Log("display text: " + Encoding.UTF8.GetString(c.Data)); return Ok(new byte[0]); };
            table[0xD2D2] = c => files.ContainsKey(Encoding.UTF8.GetString(c.Data)) ? Ok(new byte[0]) : Error(0x6A, 0x82);
            table[0x00A4] = SelectFile;
            table[0x00B0] = ReadBinary;
            table[0x00D7] = StreamBinary;
            table[0xDED1] = StartTransaction;
            table[0xDED2] = ContinueTransaction;
            table[0xEEE0] = c => Ok(Tlv(0xE1, Tlv(0xDFAE01, new[] { p2peStatus })));
            table[0xEEE1] = P2PEInitialize;
            table[0xEEE2] = P2PEImport;

            port = new FileStream(portPath, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1, false);
            Console.WriteLine("EMV reader stand-in on " + portPath + ", card " + CardType() + ", serial " + serial);
            new Thread(SendLoop) { IsBackground = true }.Start();

            List<byte> buffer = new List<byte>();
            byte[] chunk = new byte[4096];
            int n;
            while ((n = port.Read(chunk, 0, chunk.Length)) > 0)
            {
                buffer.AddRange(chunk.Take(n));
                while (buffer.Count > 0)
                {
                    if (streamRemaining > 0)
                    {
                        // STREAM BINARY: the announced raw bytes follow the command frame.
                        int take = Math.Min(streamRemaining, buffer.Count);
                        WriteFile(selected, streamOffset, buffer.GetRange(0, take).ToArray());
                        buffer.RemoveRange(0, take);
                        streamOffset += take;
                        streamRemaining -= take;
                        if (streamRemaining == 0) Send(0x00, new Reply());
                        continue;
                    }
                    if (buffer.Count < 3 || buffer.Count < 4 + buffer[2]) break;
                    byte[] frame = buffer.GetRange(0, 4 + buffer[2]).ToArray();
                    buffer.RemoveRange(0, frame.Length);
                    Handle(frame);
                }
            }
        }

        static void Handle(byte[] frame)
        {
            Console.WriteLine("<- " + BitConverter.ToString(frame));
            lastCommand = DateTime.Now;
            if (frame.Aggregate((byte)0, (a, b) => (byte)(a ^ b)) != 0 || frame[2] < 4)
            {
                Log("frame dropped: bad LRC or length");
                return;
            }
            if (DateTime.Now < silentUntil)
            {
                Log("rebooting, command ignored");
                return;
            }
            Command command = new Command { P1 = frame[5], P2 = frame[6] };
            byte[] rest = frame.Skip(7).Take(frame[2] - 4).ToArray();
            if (rest.Length > 1) command.Data = rest.Skip(1).Take(rest[0]).ToArray();
            int code = frame[3] << 8 | frame[4];
            Func<Command, Reply> handler;
            Log(string.Format("command {0:X4} P1 {1:X2} P2 {2:X2} data {3}", code, command.P1, command.P2, BitConverter.ToString(command.Data)));
            Reply reply;
            try
            {
                reply = table.TryGetValue(code, out handler) ? handler(command) : Error(0x6D, 0x00);
            }
            catch (Exception ex)
            {
                // Data the reader cannot read (e.g. a malformed TLV) gets a general error.
                Log("command failed: " + ex.Message);
                reply = Error(0x6F, 0x00);
            }
            Send(0x00, reply);
        }

        // ---- command handlers ----

        static Reply ResetDevice(Command c)
        {
            EndTransaction();
            Reply reply = Ok(Tlv(0xE1, Tlv(0x9F1E, Ascii(serial)),
                Tlv(0xEF, Tlv(0xDF0D, Ascii("M000-MPI")), Tlv(0xDF7F, Ascii(mpiVersion))),
                Tlv(0xEF, Tlv(0xDF0D, Ascii("M000-OS")), Tlv(0xDF7F, Ascii(osVersion)))));
            if (c.P1 == 0x01)
            {
                // Reboot: the notice goes out, then the reader is silent for a while.
                reply.After.Add(TerminalStatus(0x04, "Rebooting"));
                silentUntil = DateTime.Now.AddSeconds(3);
            }
            return reply;
        }

        static Reply GetConfiguration(Command c)
        {
            return Ok(Tlv(0xE1, configs.Select(k => Tlv(0xED, Tlv(0xDF0D, Ascii(k.Key)), Tlv(0xDF7F, Ascii(k.Value)))).ToArray()));
        }

        static Reply CardStatus(Command c)
        {
            Reply reply = Ok(new byte[0]);
            // Data "00" inhibits card reading; anything else asks for the card status.
            if (Encoding.UTF8.GetString(c.Data) == "00") return reply;
            waitingForCard = CardType() == "none";
            reply.After.Add(CardEvent());
            return reply;
        }

        static Reply SystemClock(Command c)
        {
            byte[] date = Find(c.Data, 0x9A), time = Find(c.Data, 0x9F21);
            if (date != null && time != null)
            {
                DateTime set = DateTime.ParseExact(HexOf(date) + HexOf(time), "yyMMddHHmmss", null);
                clockOffset = set - DateTime.Now;
                Log("clock set to " + set.ToString("s"));
                return Ok(new byte[0]);
            }
            DateTime now = DateTime.Now + clockOffset;
            return Ok(Tlv(0xE1, Tlv(0x9A, Hex(now.ToString("yyMMdd"))), Tlv(0x9F21, Hex(now.ToString("HHmmss")))));
        }

        static Reply SystemLog(Command c)
        {
            if (c.P1 == 0x00)
            {
                // Archive: the reader's log becomes the file mpi.log.
                files["mpi.log"] = new List<byte>(Encoding.UTF8.GetBytes(string.Join("\n", log) + "\n"));
            }
            else
            {
                log.Clear();
                files.Remove("mpi.log");
            }
            return Ok(new byte[0]);
        }

        static Reply Abort(Command c)
        {
            if (!inTransaction) return Ok(new byte[0]);
            Reply reply = Ok(Tlv(0xE5, TransactionData(0x00)));
            EndTransaction();
            return reply;
        }

        static Reply SelectFile(Command c)
        {
            selected = Encoding.UTF8.GetString(c.Data);
            if ((c.P1 & 0x01) == 0x01 || !files.ContainsKey(selected)) files[selected] = new List<byte>();
            return Ok(Tlv(0x62, Tlv(0x80, BigEndian(files[selected].Count))));
        }

        static Reply ReadBinary(Command c)
        {
            if (selected == null) return Error(0x6A, 0x82);
            int offset, length;
            if (c.Data.Length >= 8) { offset = (int)FromBigEndian(c.Data, 0, 4); length = (int)FromBigEndian(c.Data, 4, 4); }
            else if (c.Data.Length == 6) { offset = (int)FromBigEndian(c.Data, 0, 3); length = (int)FromBigEndian(c.Data, 3, 3); }
            else { offset = c.P1 << 8 | c.P2; length = c.Data.Length > 0 ? c.Data[0] : 0xF0; }
            List<byte> file = files[selected];
            return Ok(file.Skip(offset).Take(Math.Min(length, 0xF0)).ToArray());
        }

        static Reply StreamBinary(Command c)
        {
            if (selected == null) return Error(0x6A, 0x82);
            streamOffset = (int)FromBigEndian(Find(c.Data, 0xDFA301), 0, 4);
            streamRemaining = (int)FromBigEndian(Find(c.Data, 0xDFA302), 0, 4);
            // With bytes announced, the reply waits until they have all come.
            return streamRemaining > 0 ? null : Ok(new byte[0]);
        }

        static Reply StartTransaction(Command c)
        {
            if (CardType() != "ic") return Error(0x9F, 0x28); // no chip to read: fallback
            waitingForCard = false;
            inTransaction = true;
            generateAC = 0;
            atc++;
            amount = long.Parse("0" + HexOf(Find(c.Data, 0x9F02) ?? new byte[0]));
            txDate = Find(c.Data, 0x9A) ?? Hex((DateTime.Now + clockOffset).ToString("yyMMdd"));
            txTime = Find(c.Data, 0x9F21) ?? Hex((DateTime.Now + clockOffset).ToString("HHmmss"));
            txType = Find(c.Data, 0x9C) ?? new byte[] { 0x00 };
            tvr = new byte[5];
            unpredictable = new byte[4];
            random.NextBytes(unpredictable);
            return Ok(Tlv(0xE2, CardData(), Tlv(0x9F02, Bcd(amount, 6)), Tlv(0x9A, txDate), Tlv(0x9F21, txTime), Tlv(0x9C, txType)));
        }

        static Reply ContinueTransaction(Command c)
        {
            if (!inTransaction) return Error(0x69, 0x85);
            generateAC++;
            if (generateAC == 1)
            {
                // First GENERATE AC: expiry check, cardholder verification, then online or offline.
                Reply first = new Reply();
                if (string.Compare(expiry, (DateTime.Now + clockOffset).ToString("yyMM"), StringComparison.Ordinal) < 0)
                {
                    tvr[1] |= 0x40; // expired application
                    first.Body = Tlv(0xE5, TransactionData(0x00));
                    EndTransaction();
                    return first;
                }
                if (pin != "none")
                {
                    first.Before.Add(PinStatus(0x01));
                    first.Before.Add(PinStatus(0x02));
                    tvr[2] |= 0x04; // online PIN entered
                }
                byte[] floor = Find(c.Data, 0x9F1B);
                long floorLimit = floor == null ? 0 : (long)FromBigEndian(floor, 0, floor.Length);
                bool offline = floorLimit > 0 && amount <= floorLimit && amount <= limit;
                if (!offline) tvr[3] |= 0x80; // exceeds floor limit: online
                first.Body = Tlv(offline ? 0xE3u : 0xE4u, TransactionData(offline ? (byte)0x40 : (byte)0x80), PinData());
                if (offline) EndTransaction();
                return first;
            }
            // Second GENERATE AC: approved when the host's response code (8A) is "00" and the
            // amount is within the card's limit.
            byte[] code = Find(c.Data, 0x8A);
            bool approved = code != null && Encoding.ASCII.GetString(code) == "00" && amount <= limit;
            if (amount > limit) Log("declined: amount " + amount + " over limit " + limit);
            Reply second = Ok(Tlv(approved ? 0xE3u : 0xE5u, TransactionData(approved ? (byte)0x40 : (byte)0x00)));
            EndTransaction();
            return second;
        }

        static Reply P2PEInitialize(Command c)
        {
            // The key-request files the host reads for remote key injection.
            foreach (string name in new[] { "VSDCrecAuthSig", "VSDCrecAPDU", "VSDCrecTempKeyLoad", "VSDCrecSuggIKSN" })
            {
                byte[] content = new byte[64];
                random.NextBytes(content);
                files[name] = new List<byte>(Ascii(serial + ":" + name + ":").Concat(content));
            }
            p2peStatus = 0x01;
            return Ok(new byte[0]);
        }

        static Reply P2PEImport(Command c)
        {
            List<byte> container;
            if (!files.TryGetValue("TorvovanKeyContainerE12Device", out container) || container.Count == 0) return Error(0x6A, 0x82);
            // The imported container gives the SRED/PIN key from now on.
            using (MD5 md5 = MD5.Create()) sredKey = md5.ComputeHash(container.ToArray());
            ksnCounter = 0;
            p2peStatus = 0x07;
            return Ok(new byte[0]);
        }

        // ---- simulated card ----

        static string CardType()
        {
            if (cardFile != null && File.Exists(cardFile))
            {
                string text = File.ReadAllText(cardFile).Trim();
                if (text.Length > 0) return text.Split(' ')[0];
            }
            return card;
        }

        static string ServiceCode() { return CardType() == "ic" ? "201" : "101"; }

        static string Track2() { return pan + "=" + expiry + ServiceCode() + "0000000000"; }

        static string MaskedPan(char fill = '*') { return pan.Substring(0, 6) + new string(fill, pan.Length - 10) + pan.Substring(pan.Length - 4); }

        static byte[] CardEvent()
        {
            string type = CardType();
            if (type == "ic") return Unsolicited(Tlv(0xE1, Tlv(0x48, new byte[] { 0x03, 0x00 })));
            if (type == "swipe")
            {
                return Unsolicited(Tlv(0xE1, Tlv(0x48, new byte[] { 0x00, 0x07 }),
                    Tlv(0xDFAE22, Ascii(";" + MaskedPan() + "=" + expiry + ServiceCode() + "**********?")), Sred(Ascii(";" + Track2() + "?"))));
            }
            return Unsolicited(Tlv(0xE1, Tlv(0x48, new byte[] { 0x00, 0x00 })));
        }

        static byte[] CardData()
        {
            return Concat(Tlv(0x4F, Aid), Tlv(0x50, Ascii("TEST CREDIT")), Tlv(0x5F20, Ascii(holder)),
                Tlv(0x5F24, Hex(expiry + "31")), Tlv(0x5F34, new byte[] { 0x01 }), Tlv(0xDFAE5A, Ascii(MaskedPan())),
                Tlv(0xDFAE57, Hex(MaskedPan('F') + "D" + expiry + ServiceCode() + "0000000000F")), Sred(Hex(PadF(pan + "D" + expiry + ServiceCode() + "0000000000"))));
        }

        static byte[] TransactionData(byte cid)
        {
            byte[] aip = { 0x39, 0x00 };
            byte[] cvm = pin != "none" ? new byte[] { 0x42, 0x03, 0x00 } : new byte[] { 0x1E, 0x03, 0x00 };
            byte[] atcBytes = { (byte)(atc >> 8), (byte)atc };
            byte[] cryptogram = Mac(Concat(Bcd(amount, 6), new byte[6], Hex("0392"), tvr, Hex("0392"), txDate, txType, unpredictable, aip, atcBytes, new[] { cid }));
            return Concat(CardData(), Tlv(0x9F02, Bcd(amount, 6)), Tlv(0x9F03, new byte[6]), Tlv(0x5F2A, Hex("0392")), Tlv(0x9F1A, Hex("0392")),
                Tlv(0x9A, txDate), Tlv(0x9F21, txTime), Tlv(0x9C, txType), Tlv(0x82, aip), Tlv(0x95, tvr), Tlv(0x9B, new byte[] { 0xE8, 0x00 }),
                Tlv(0x9F26, cryptogram), Tlv(0x9F27, new[] { cid }), Tlv(0x9F10, Hex("06010A03A00000")), Tlv(0x9F36, atcBytes),
                Tlv(0x9F37, unpredictable), Tlv(0x9F34, cvm), Tlv(0x9F33, Hex("E0F8C8")), Tlv(0x9F35, new byte[] { 0x22 }), Tlv(0x9F1E, Ascii(serial)),
                pin != "none" ? Tlv(0xDF28, new byte[] { 0x02 }) : new byte[0]);
        }

        /// <summary>ISO 9564 format 0 PIN block, encrypted, with its KSN (DFAE04 / DFAE05).</summary>
        static byte[] PinData()
        {
            if (pin == "none") return new byte[0];
            byte[] pinField = Hex(("0" + pin.Length.ToString("X") + pin).PadRight(16, 'F'));
            byte[] panField = Hex("0000" + pan.Substring(pan.Length - 13, 12));
            byte[] block = pinField.Select((b, i) => (byte)(b ^ panField[i])).ToArray();
            return Concat(Tlv(0xDFAE04, Encrypt(block, sredKey)), Tlv(0xDFAE05, NextKsn()));
        }

        static byte[] Sred(byte[] clear)
        {
            return Concat(Tlv(0xDFAE02, Encrypt(clear, sredKey)), Tlv(0xDFAE03, NextKsn()));
        }

        static byte[] NextKsn()
        {
            ksnCounter++;
            byte[] id = Ascii(serial.Replace("-", "").PadLeft(5, '0').Substring(0, 5));
            return Concat(new byte[] { 0xFF, 0xFF }, id, new[] { (byte)(ksnCounter >> 16 & 0x1F), (byte)(ksnCounter >> 8), (byte)ksnCounter });
        }

        static void EndTransaction() { inTransaction = false; generateAC = 0; waitingForCard = false; }

        // ---- frames ----

        static Reply Ok(byte[] body) { return new Reply { Body = body }; }

        static Reply Error(byte sw1, byte sw2) { return new Reply { Sw1 = sw1, Sw2 = sw2 }; }

        static byte[] TerminalStatus(byte code, string text) { return Unsolicited(Tlv(0xE6, Tlv(0xC3, new[] { code }), Tlv(0xC4, Ascii(text)))); }

        static byte[] PinStatus(byte status) { return Unsolicited(Tlv(0xE6, Tlv(0xC3, new byte[] { 0x02 }), Tlv(0xC4, Ascii("PIN entry")), Tlv(0xDFA102, new[] { status }))); }

        static byte[] Unsolicited(byte[] body) { return Frame(0x40, Concat(body, new byte[] { 0x90, 0x00 })); }

        /// <summary>Queues the reply (with its unsolicited messages before and after) for the sender.</summary>
        static void Send(byte pcb, Reply reply)
        {
            if (reply == null) return;
            foreach (byte[] message in reply.Before) outbox.Add(Tuple.Create(300, message));
            byte[] payload = Concat(reply.Body, new[] { reply.Sw1, reply.Sw2 });
            // Bodies longer than one frame go out as chained parts (PCB 0x01), the last part with SW.
            int at = 0;
            while (payload.Length - at > 0xFE)
            {
                int take = Math.Min(0xFE, payload.Length - at - 2);
                outbox.Add(Tuple.Create(0, Frame(0x01, payload.Skip(at).Take(take).ToArray())));
                at += take;
            }
            outbox.Add(Tuple.Create(0, Frame(pcb, payload.Skip(at).ToArray())));
            foreach (byte[] message in reply.After) outbox.Add(Tuple.Create(300, message));
        }

        static byte[] Frame(byte pcb, byte[] inf)
        {
            byte[] frame = Concat(new byte[] { 0x01, pcb, (byte)inf.Length }, inf, new byte[1]);
            frame[frame.Length - 1] = frame.Take(frame.Length - 1).Aggregate((byte)0, (a, b) => (byte)(a ^ b));
            return frame;
        }

        /// <summary>
        /// Writes queued frames in order. When nothing has come for 2 seconds (30 inside a
        /// transaction, so a host that went away does not block it), it repeats the powered-on
        /// notice each second, and presents a card that is inserted while the host waits for one.
        /// </summary>
        static void SendLoop()
        {
            DateTime lastNotice = DateTime.MinValue;
            while (true)
            {
                Tuple<int, byte[]> item;
                if (outbox.TryTake(out item, 200))
                {
                    if (item.Item1 > 0) Thread.Sleep(item.Item1);
                    Write(item.Item2);
                    continue;
                }
                if (DateTime.Now < silentUntil) continue;
                if (waitingForCard)
                {
                    if (CardType() != "none") { waitingForCard = false; Write(CardEvent()); }
                    continue;
                }
                double idle = (DateTime.Now - lastCommand).TotalSeconds;
                if (idle >= (inTransaction ? 30 : 2) && (DateTime.Now - lastNotice).TotalSeconds >= 1)
                {
                    if (inTransaction) EndTransaction();
                    Write(TerminalStatus(0x00, "Powered on"));
                    lastNotice = DateTime.Now;
                }
            }
        }

        static void Write(byte[] frame)
        {
            port.Write(frame, 0, frame.Length);
            port.Flush();
            if (frame[1] != 0x40 || frame[3] != 0xE6 || frame[7] != 0x00) Console.WriteLine("-> " + BitConverter.ToString(frame));
        }

        static void Log(string text)
        {
            string line = (DateTime.Now + clockOffset).ToString("yyyy-MM-dd HH:mm:ss ") + text;
            log.Add(line);
            Console.WriteLine(line);
        }

        static void WriteFile(string name, int offset, byte[] data)
        {
            List<byte> file = files[name];
            while (file.Count < offset) file.Add(0);
            file.RemoveRange(offset, Math.Min(data.Length, file.Count - offset));
            file.InsertRange(offset, data);
        }

        // ---- TLV and bytes ----

        static byte[] Tlv(uint tag, params byte[][] values)
        {
            byte[] value = Concat(values);
            List<byte> tlv = new List<byte>();
            for (int shift = 24; shift >= 0; shift -= 8)
                if ((tag >> shift) != 0 || shift == 0) tlv.Add((byte)(tag >> shift));
            if (value.Length > 0xFF) tlv.AddRange(new byte[] { 0x82, (byte)(value.Length >> 8), (byte)value.Length });
            else if (value.Length > 0x7F) tlv.AddRange(new byte[] { 0x81, (byte)value.Length });
            else tlv.Add((byte)value.Length);
            tlv.AddRange(value);
            return tlv.ToArray();
        }

        /// <summary>The value of the first object with the tag, templates searched too; null if none.</summary>
        static byte[] Find(byte[] tlv, uint wanted)
        {
            for (int i = 0; tlv != null && i < tlv.Length;)
            {
                byte first = tlv[i];
                uint tag = tlv[i++];
                if ((first & 0x1F) == 0x1F)
                    do { tag = tag << 8 | tlv[i]; } while ((tlv[i++] & 0x80) == 0x80);
                int len = tlv[i++];
                if (len > 0x80) { int count = len & 0x7F; len = 0; while (count-- > 0) len = len << 8 | tlv[i++]; }
                byte[] value = tlv.Skip(i).Take(len).ToArray();
                if (tag == wanted) return value;
                if ((first & 0x20) == 0x20)
                {
                    byte[] inner = Find(value, wanted);
                    if (inner != null) return inner;
                }
                i += len;
            }
            return null;
        }

        /// <summary>3DES CBC under the key, the data padded with zeros to whole blocks.</summary>
        static byte[] Encrypt(byte[] data, byte[] key)
        {
            byte[] padded = new byte[(data.Length + 7) / 8 * 8];
            data.CopyTo(padded, 0);
            using (TripleDES des = TripleDES.Create())
            {
                des.Key = key;
                des.IV = new byte[8];
                des.Mode = CipherMode.CBC;
                des.Padding = PaddingMode.None;
                return des.CreateEncryptor().TransformFinalBlock(padded, 0, padded.Length);
            }
        }

        /// <summary>3DES CBC MAC with the card's test key: the last cipher block.</summary>
        static byte[] Mac(byte[] data)
        {
            byte[] cipher = Encrypt(data, TestKey);
            return cipher.Skip(cipher.Length - 8).ToArray();
        }

        static byte[] Concat(params byte[][] parts) { return parts.SelectMany(p => p).ToArray(); }

        static byte[] Ascii(string s) { return Encoding.ASCII.GetBytes(s); }

        static byte[] Hex(string hex)
        {
            if (hex.Length % 2 != 0) hex = "0" + hex;
            return Enumerable.Range(0, hex.Length / 2).Select(i => Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray();
        }

        static string HexOf(byte[] bytes) { return BitConverter.ToString(bytes).Replace("-", ""); }

        static string PadF(string digits) { return digits.Length % 2 == 0 ? digits : digits + "F"; }

        static byte[] Bcd(long value, int length) { return Hex(value.ToString().PadLeft(length * 2, '0')); }

        static byte[] BigEndian(int v) { return new[] { (byte)(v >> 24), (byte)(v >> 16), (byte)(v >> 8), (byte)v }; }

        static ulong FromBigEndian(byte[] b, int at, int count)
        {
            ulong value = 0;
            for (int i = at; b != null && i < at + count && i < b.Length; i++) value = value << 8 | b[i];
            return value;
        }
    }
}
