// Stand-in for the payment / sign-in service behind PawAppDelegate.FrameworkURL, which 014_BelmeTia posts
// its forms to and which cannot be had. Written from 014's own code: the form fields that
// HttpCommunicationAPIUtilEx / HttpCommunicationEx send and the reply fields that the view controllers, the
// *Ex flow states and OutputReceipt read through XMLParserEx. Every form goes to one address; the API is the
// form's "request" field (a PawConstant.MapAPINames path). Replies are
//   <response><resultCd/><errorMessage/><appName/><appVersion/><resultData>KEY.. / row elements</resultData></response>
// resultCd is "<api>-<status>-<detail>", which the readers split on '-': status "10:00" is success, "10:02" a
// refused input, "10:99" a fault (HttpPawConstant.DEFAULT_00 / _02 / _99). The data queries answer the whole
// codes OutputReceipt compares (API_GET_PAY_CARD_DATA_OK "120", API_AUTH_SESSION_NG "102").
// Terminals, accounts, sessions and payments are kept in memory, and in the state file when one is given.
// Requests without a "request" field go to the terminal management server (Tms).
// Start: mono PaymentApi.exe [port, default 18080] [user:password | file of user:password lines] [state file]
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;

namespace PaymentApi
{
    public class Setting { public string Key, Value; }
    public class Terminal { public string TermCd, CertificationCd, ShopCd, BrandCd, Identifier, SerialCd, Name, AccessKey; }
    public class Account { public string UserId, Password; }
    public class Session { public string Id, UserId, TermCd; }

    public class Payment
    {
        public string ReceiptNum, PayId, TermTranId, TranClass, Job, Status, TranState, SignRequirement, ReadType, Method, Times,
            TermCd, UserId, ShopSlipNo, Original, VoidedBy, NameKana, AcAmount, AcInterval, AcCount, AcFirstDate, AcStopDate, SignExtension;
        public string[] Opts;
        public long Amount;
        public DateTime Date;
        public int ReceiptCount, SignBytes;
    }

    public class State
    {
        public int NextTerminal = 1, NextReceipt = 1;
        public List<Setting> Settings = new List<Setting>();
        public List<Terminal> Terminals = new List<Terminal>();
        public List<Account> Accounts = new List<Account>();
        public List<Session> Sessions = new List<Session>();
        public List<Payment> Payments = new List<Payment>();
        public List<string> ReaderLogs = new List<string>(), Mails = new List<string>();
    }

    class Reply
    {
        public string Code, Message = "";
        public readonly List<XElement> Data = new List<XElement>();
        public Reply(string code, string message = "") { Code = code; Message = message; }
        public Reply Add(string key, object value) { Data.Add(new XElement(key, value ?? "")); return this; }
        public string ToXml()
        {
            return new XElement("response", new XElement("resultCd", Code), new XElement("errorMessage", Message),
                new XElement("appName", "PaymentApi"), new XElement("appVersion", "1.0"), new XElement("resultData", Data)).ToString();
        }
    }

    static class Program
    {
        static readonly XmlSerializer Serializer = new XmlSerializer(typeof(State));
        static readonly Random Rng = new Random();
        static State S = new State();
        static string StateFile;
        static Dictionary<string, string> Form;

        static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 18080;
            StateFile = args.Length > 2 ? Path.GetFullPath(args[2]) : null;
            if (StateFile != null && File.Exists(StateFile))
                using (Stream stream = File.OpenRead(StateFile)) S = (State)Serializer.Deserialize(stream);
            if (S.Settings.Count == 0)
                foreach (string pair in new[] { "ShopCd=000001", "ShopName=Stand-in shop", "BranchName=", "Tel=", "AutoCharge=0",
                    "PaymentType=0", "IsSendReaderLog=1", "PayMethods=10,61,80", "PayTimes=3,6,10,12",
                    "RequiredOS=7-6", "RequiredMPI=1-46", "ConfigVersion=1", "BdkIndex=1" })
                    S.Settings.Add(new Setting { Key = pair.Split('=')[0], Value = pair.Substring(pair.IndexOf('=') + 1) });
            // Accounts named at the start are added unless the state already holds them (a changed password stays).
            if (args.Length > 1)
                foreach (string line in File.Exists(args[1]) ? File.ReadAllLines(args[1]) : new[] { args[1] })
                {
                    int colon = line.IndexOf(':');
                    if (colon > 0 && !S.Accounts.Any(a => a.UserId == line.Substring(0, colon)))
                        S.Accounts.Add(new Account { UserId = line.Substring(0, colon), Password = line.Substring(colon + 1) });
                }
            if (S.Accounts.Count == 0) Console.WriteLine("No account given: every login is refused.");
            Save();
            HttpListener listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Console.WriteLine("Payment API stand-in on http://127.0.0.1:" + port + "/");
            while (true)
            {
                HttpListenerContext ctx = listener.GetContext();
                using (StreamReader reader = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) Form = ParseForm(reader.ReadToEnd());
                Reply reply;
                try { reply = ctx.Request.HttpMethod != "POST" ? new Reply("000-10:99-00405", "post a form") : F("request") == "" ? Tms(ctx.Request.Url.AbsolutePath.Trim('/')) : Answer(); }
                catch (Exception e) { reply = new Reply("000-10:99-00500", e.Message); }
                Console.WriteLine("{0} {1} {2}", DateTime.Now.ToString("HH:mm:ss"), F("request") == "" ? ctx.Request.Url.AbsolutePath : F("request"), reply.Code);
                byte[] bytes = Encoding.UTF8.GetBytes(reply.ToXml());
                ctx.Response.ContentType = "text/xml; charset=utf-8";
                ctx.Response.ContentLength64 = bytes.Length;
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
                ctx.Response.Close();
            }
        }

        // HttpCommunicationEx joins "key=value" with '&' without URL-encoding; a '&' inside a value is sent as
        // "&amp;" and '\' as "\\".
        static Dictionary<string, string> ParseForm(string body)
        {
            Dictionary<string, string> form = new Dictionary<string, string>();
            string last = null;
            foreach (string part in body.Split('&'))
            {
                if (last != null && part.StartsWith("amp;")) { form[last] += "&" + part.Substring(4); continue; }
                int eq = part.IndexOf('=');
                last = eq < 0 ? part : part.Substring(0, eq);
                form[last] = eq < 0 ? string.Empty : part.Substring(eq + 1);
            }
            foreach (string key in form.Keys.ToList()) form[key] = form[key].Replace("\\\\", "\\");
            return form;
        }

        static Reply Answer()
        {
            string request = F("request");
            int at = request.IndexOf("index.php/");
            switch (at < 0 ? request : request.Substring(at + 10))
            {
                case "web_api_emv/authTerminal":
                case "web_api_cpt/authTerminal": return AuthTerminal();
                case "web_api_emv/authUser": return Form.ContainsKey("NEW_PASSWORD") ? ChangePassword() : AuthUser();
                case "web_api_emv/authSession": return Sess() == null ? SessionNg() : new Reply("100").Add("session", Sess().Id);
                case "web_api_emv/forwardRequestEMV": return Forward();
                case "web_api_emv/payCard": return Form.ContainsKey("RECEIPT_NO") ? Void() : PayCard();
                case "web_api_emv/setTransactionState": return TransactionState();
                case "web_api_emv/commitBySigning": return Commit();
                case "web_api_emv/faultTerminal": return Fault();
                case "web_api_emv/saveReaderData": return SaveReaderData();
                case "web_api_sys/sendMail": return SendMail();
                case "web_api_cpt/getPaymentData": return PaymentData("C");
                case "web_api_dmpt/getPaymentData": return PaymentData("D");
                case "web_api_cpt/outputReceipt": return OutputReceipt();
                case "web_api_cpt/getCardSaleData": return DailySales("C", "501");
                case "web_api_cpt/getDigitalMoneySaleData": return DailySales("D", "470");
                case "web_api_cpt/getTransactionInfo": return Sess() == null ? SessionNg() : Rows("130", Find(F("TRAN_CLASS")));
                case "web_api_cpt/getBrandReceiptMessage": return BrandReceiptMessage();
                case "web_api_cpt/getShopSettings": return ShopSettings();
                case "web_api_dmpt/payDigitalMoney": return PayDigitalMoney();
                default: return new Reply("000-10:99-00404", "unknown request " + request);
            }
        }

        // The terminal management server, which 004's HttpCommunicationAPIUtil reaches at TMSURL + "/" + a
        // TMSApiNames name (014: PawAppDelegate.DownloadURL) with the TMS access data of the login (access_key,
        // tms_id). Flat replies: status_cd OK or NG with status_nm. The versions the terminals must have and
        // the key index are settings of the state (RequiredOS, RequiredMPI, ConfigVersion, BdkIndex; the first
        // two are the reader stand-in's own). No update files or keys are kept here: downloads and key
        // injection are refused.
        static Reply Tms(string api)
        {
            Reply r = new Reply("");
            if (!S.Terminals.Any(x => x.AccessKey == F("access_key") && x.TermCd == F("tms_id"))) return r.Add("status_cd", "NG").Add("status_nm", "E_TMS_ACCESS");
            switch (api)
            {
                case "URL_TMS_GET_SYSTIME": return r.Add("status_cd", "OK").Add("systime", DateTime.Now.ToString("yyyyMMddHHmmss"));
                case "URL_TMS_GET_REQUIRED_ENV":
                    return r.Add("status_cd", "OK").Add("os_version", Set("RequiredOS")).Add("os_download_id", "OS-" + Set("RequiredOS"))
                        .Add("mpi_version", Set("RequiredMPI")).Add("mpi_download_id", "MPI-" + Set("RequiredMPI")).Add("bdk_index", Set("BdkIndex"));
                case "URL_TMS_CHECK_CONF": return r.Add("status_cd", "OK").Add("config_version", Set("ConfigVersion")).Add("config_download_id", "CONFIG-" + Set("ConfigVersion"));
                default: return r.Add("status_cd", "NG").Add("status_nm", "E_NOT_AVAILABLE");
            }
        }

        // Terminal registration. Job 0 of InitialSetting sends HttpPawConstant.JOB_CPT_AUTH and registers the
        // machine (identifier + MAC address); its other jobs send their number and need the registered codes.
        static Reply AuthTerminal()
        {
            Terminal t;
            if (F("JOB").Length > 0 && F("JOB").All(char.IsDigit))
            {
                t = TerminalOf();
                if (t == null) return Refuse("050", "00003", "terminal is not registered");
            }
            else
            {
                if (F("TERMINAL_SERIAL") == "" || F("TERM_SERIAL_CD") == "") return Refuse("050", "00001", "identifier and terminal serial are required");
                t = S.Terminals.FirstOrDefault(x => x.Identifier == F("TERMINAL_SERIAL") && x.SerialCd == F("TERM_SERIAL_CD"));
                if (t == null)
                {
                    t = new Terminal { TermCd = (S.NextTerminal++).ToString("D8"), AccessKey = Guid.NewGuid().ToString("N"), ShopCd = Set("ShopCd") };
                    S.Terminals.Add(t);
                }
                t.Identifier = F("TERMINAL_SERIAL");
                t.SerialCd = F("TERM_SERIAL_CD");
                t.BrandCd = F("BRAND_CD");
                t.CertificationCd = Rng.Next(10000000, 100000000).ToString();
            }
            t.Name = F("DEVICE_NAME");
            Save();
            return Ok("050").Add("RESPONSE_SCD", t.ShopCd).Add("RESPONSE_BCD", t.BrandCd).Add("RESPONSE_TCD", t.TermCd)
                .Add("RESPONSE_CERTIFICATION_CD", t.CertificationCd);
        }

        static Reply AuthUser()
        {
            Terminal t = TerminalOf();
            if (t == null) return Refuse("112", "00003", "terminal is not registered");
            Account a = S.Accounts.FirstOrDefault(x => x.UserId == F("USER_ID"));
            if (a == null || a.Password != F("PASSWORD")) return Refuse("112", "00001", "user ID or password is wrong");
            S.Sessions.RemoveAll(x => x.UserId == a.UserId && x.TermCd == t.TermCd);
            Session s = new Session { Id = Guid.NewGuid().ToString("N"), UserId = a.UserId, TermCd = t.TermCd };
            S.Sessions.Add(s);
            Save();
            return Profile(s, t);
        }

        // authUser with NEW_PASSWORD (job JOB_CHG): the logged-in user's old password, then the new one.
        static Reply ChangePassword()
        {
            Session s = Sess();
            if (s == null || s.UserId != F("USER_ID")) return NoSession("112");
            Account a = S.Accounts.First(x => x.UserId == s.UserId);
            if (a.Password != F("PASSWORD")) return Refuse("112", "00001", "the current password is wrong");
            if (F("NEW_PASSWORD") == "" || F("NEW_PASSWORD") == a.Password) return Refuse("112", "00002", "the new password must differ from the current one");
            a.Password = F("NEW_PASSWORD");
            Save();
            return Profile(s, S.Terminals.First(x => x.TermCd == s.TermCd));
        }

        // The keys LoginViewController / PasswordViewController read (PawHttpDataKey); TMSInfo is Base64 of
        // "accessKey,tmsId" for the terminal management server.
        static Reply Profile(Session s, Terminal t)
        {
            return Ok("112").Add("SessionID", s.Id).Add("ShopName", Set("ShopName")).Add("UserName", s.UserId).Add("BranchName", Set("BranchName"))
                .Add("Tel", Set("Tel")).Add("AutoCharge", Set("AutoCharge")).Add("PrivilegeOfAppLink", "0").Add("PaymentType", Set("PaymentType"))
                .Add("ProcessingTime", DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss"))
                .Add("TMSInfo", Convert.ToBase64String(Encoding.UTF8.GetBytes(t.AccessKey + "," + t.TermCd))).Add("IsSendReaderLog", Set("IsSendReaderLog"));
        }

        // Card read by stripe: the payment methods and times the shop offers (AppConstant keys, comma lists).
        static Reply Forward()
        {
            Session s = Sess();
            if (s == null) return NoSession("000");
            if (!IsBase64(F("ETRACK2"))) return Refuse("000", "00006", "no card data");
            return Ok("000").Add("KEY_PAY_METHOD", Set("PayMethods")).Add("KEY_PAY_TIMES", Set("PayTimes")).Add("session", s.Id);
        }

        // A sale (JOB "10", or "00" with amount 0 for a card check) with chip data (ARQC_INFO) or stripe data (ETRACK2).
        static Reply PayCard()
        {
            Session s = Sess();
            if (s == null) return NoSession("500");
            long amount;
            if (!long.TryParse(F("AMOUNT"), out amount) || amount < 0 || (amount == 0 && F("JOB") != "00")) return Refuse("500", "00005", "amount is not valid");
            string arqc = F("ARQC_INFO");
            if (!IsBase64(arqc == "" ? F("ETRACK2") : arqc)) return Refuse("500", "00006", "no card data");
            Payment p = NewPayment(s, "C", amount);
            p.ReadType = arqc != "" ? "IC" : "MS";
            p.Method = F("PAY_METHOD");
            p.Times = F("PAY_TIMES");
            p.TermTranId = F("TERM_TRAN_ID");
            p.ShopSlipNo = F("SHOP_SLIP_NO");
            p.Opts = new[] { F("SHOP_OPT1"), F("SHOP_OPT2"), F("SHOP_OPT3"), F("SHOP_OPT4"), F("SHOP_OPT5") };
            if (F("CONTINUOUS_CHARGE_FLG") == "1")
            {
                p.NameKana = F("MEMBER_NAME_KANA");
                p.AcAmount = F("RECURRING_AMOUNT");
                p.AcInterval = F("BILLING_INTERVAL_MONTHS");
                p.AcCount = F("BILLING_COUNT");
                p.AcFirstDate = F("FIRST_BILLING_DATE");
                p.AcStopDate = F("RECURRING_STOP_DATE");
            }
            if (F("USE_PAY_ID_FLG") == "1") p.PayId = "P" + p.ReceiptNum;
            Save();
            Reply r = Ok("500").Add("RcptNo", p.ReceiptNum).Add("TransactionYMD", Ymd(p.Date)).Add("session", s.Id);
            if (p.PayId != null) r.Add("PayId", p.PayId);
            // The issuer's answer for the reader (WfItem.EMV_TLV): authorisation response code (tag 8A) "00",
            // approved. No issuer authentication data (tag 91): the card's keys are not known here.
            if (arqc != "") r.Add("EmvTlv", Convert.ToBase64String(new byte[] { 0x8A, 0x02, (byte)'0', (byte)'0' }));
            return r;
        }

        // payCard with RECEIPT_NO: void ("60") or return ("75") of a recorded sale, as a new payment awaiting signature.
        static Reply Void()
        {
            Session s = Sess();
            if (s == null) return NoSession("500");
            Payment o = ByReceipt(F("RECEIPT_NO"));
            if (o == null || o.TranClass != "C") return Refuse("500", "00004", "unknown receipt number");
            if (o.Original != null || o.VoidedBy != null) return Refuse("500", "00007", "the payment is already cancelled");
            long amount;
            if (long.TryParse(F("AMOUNT"), out amount) && amount != o.Amount) return Refuse("500", "00005", "amount differs from the payment");
            Payment p = NewPayment(s, "C", o.Amount);
            p.Status = "C03";
            p.Original = o.ReceiptNum;
            p.ReadType = F("ARQC_INFO") != "" ? "IC" : "MS";
            p.Method = o.Method;
            p.Times = o.Times;
            p.ShopSlipNo = o.ShopSlipNo;
            p.Opts = new[] { F("SHOP_OPT1"), F("SHOP_OPT2"), F("SHOP_OPT3"), F("SHOP_OPT4"), F("SHOP_OPT5") };
            o.VoidedBy = p.ReceiptNum;
            Save();
            return Ok("500").Add("RcptNo", p.ReceiptNum).Add("TransactionYMD", Ymd(p.Date)).Add("session", s.Id);
        }

        // The signature (or none) closes a payment awaiting it: sale C01 -> C02, cancel C03 -> C04.
        static Reply Commit()
        {
            Session s = Sess();
            if (s == null) return NoSession("000");
            Payment p = ByReceipt(F("RECEIPT_NUM"));
            if (p == null) return Refuse("000", "00004", "unknown receipt number");
            if ((p.Status != "C01" && p.Status != "C03") || p.VoidedBy != null) return Refuse("000", "00008", "the payment is not awaiting a signature");
            if (F("SIGN_DATA") != "")
            {
                if (!IsBase64(F("SIGN_DATA"))) return Refuse("000", "00006", "signature data is not Base64");
                p.SignBytes = Convert.FromBase64String(F("SIGN_DATA")).Length;
                p.SignExtension = F("FILE_EXTENSION");
            }
            p.Status = p.Status == "C01" ? "C02" : "C04";
            Save();
            return Ok("000").Add("PARAM_BELMETIA_SESSION_ID", s.Id).Add("PARAM_PROCESS_DAY", Ymd(p.Date)).Add("session", s.Id);
        }

        // The reader's outcome of a payment (JOB = the state, TC_INFO its cryptogram), found by RECEIPT_NUM or,
        // when that is empty, by TERM_TRAN_ID.
        static Reply TransactionState()
        {
            Session s = Sess();
            if (s == null) return NoSession("000");
            Payment p = F("RECEIPT_NUM") != "" ? ByReceipt(F("RECEIPT_NUM")) : ByTranId();
            if (p == null && F("RECEIPT_NUM") != "") return Refuse("000", "00004", "unknown receipt number");
            if (p != null)
            {
                p.TranState = F("JOB");
                p.SignRequirement = F("SIGN_REQUIREMENT");
                Save();
            }
            return Ok("000").Add("session", s.Id).Add("SessionID", s.Id).Add("TransactionYMD", Ymd(p == null ? DateTime.Now : p.Date));
        }

        static Reply Fault()
        {
            Session s = Sess();
            if (s == null) return NoSession("000");
            Payment p = ByTranId();
            if (p != null)
            {
                p.TranState = "FAULT";
                Save();
            }
            return Ok("000").Add("session", s.Id);
        }

        static Reply SaveReaderData()
        {
            Session s = Sess();
            if (s == null) return NoSession("000");
            if (!IsBase64(F("TMS_ERROR_LOG"))) return Refuse("000", "00006", "reader log is not Base64");
            S.ReaderLogs.Add(string.Format("{0:yyyy/MM/dd HH:mm:ss} {1} {2} bytes", DateTime.Now, F("TERMINAL_SERIAL"), Convert.FromBase64String(F("TMS_ERROR_LOG")).Length));
            Save();
            return Ok("000").Add("session", s.Id);
        }

        static Reply SendMail()
        {
            if (TerminalOf() == null) return Refuse("000", "00003", "terminal is not registered");
            if (!F("TO_ADDRESS").Contains("@")) return Refuse("000", "00009", "mail address is not valid");
            S.Mails.Add(F("TO_ADDRESS") + "\t" + F("TITLE") + "\t" + F("MAIL_BODY"));
            Save();
            return Ok("000");
        }

        static Reply PaymentData(string tranClass)
        {
            return Sess() == null ? SessionNg() : Rows("120", Find(tranClass));
        }

        // Receipt output of one payment: counts the receipts given and returns the payment's data.
        static Reply OutputReceipt()
        {
            if (Sess() == null) return SessionNg();
            Payment p = ByReceipt(F("RECEIPT_NUM"));
            if (p == null) return Refuse("471", "00004", "unknown receipt number");
            int count;
            p.ReceiptCount += int.TryParse(F("RECEIPT_COUNT"), out count) && count > 0 ? count : 1;
            Save();
            return Rows("471", new List<Payment> { p });
        }

        static Reply DailySales(string tranClass, string code)
        {
            if (Sess() == null) return SessionNg();
            Reply r = new Reply(code);
            foreach (IGrouping<DateTime, Payment> day in Find(tranClass).GroupBy(p => p.Date.Date).OrderBy(g => g.Key))
                r.Data.Add(new XElement("LIST_DATA", new XElement("sales_date", day.Key.ToString("yyyy/MM/dd")),
                    new XElement("sales_count", day.Count(p => p.Original == null)), new XElement("sales_amount", day.Where(p => p.Original == null).Sum(p => p.Amount)),
                    new XElement("cancel_count", day.Count(p => p.Original != null)), new XElement("cancel_amount", day.Where(p => p.Original != null).Sum(p => p.Amount))));
            return r;
        }

        // Brand message images (TYPE "0" sale, other recurring; BASE64_DATA) come from the settings
        // "BrandMessage0" / "BrandMessage1" of the state file; none are there at the start.
        static Reply BrandReceiptMessage()
        {
            if (Sess() == null) return SessionNg();
            Reply r = new Reply("000");
            foreach (string type in new[] { "0", "1" })
                if (Set("BrandMessage" + type) != "")
                    r.Data.Add(new XElement("LIST_DATA", new XElement("TYPE", type), new XElement("BASE64_DATA", Set("BrandMessage" + type))));
            return r;
        }

        static Reply ShopSettings()
        {
            if (Sess() == null) return SessionNg();
            Reply r = new Reply("000");
            foreach (string key in F("SETTING_KEYS").Split(',').Where(k => k != ""))
                r.Add(XmlConvert.EncodeLocalName(key), Set(key));
            return r;
        }

        // Digital money (Edy) payment: TERM_ERR_CD other than empty/zeros leaves it at reception ("1"), else sales ("3").
        static Reply PayDigitalMoney()
        {
            Session s = Sess();
            if (s == null) return NoSession("482");
            long amount;
            if (!long.TryParse(F("AMOUNT"), out amount) || amount <= 0) return Refuse("482", "00005", "amount is not valid");
            if (F("DIGITAL_MONEY_TYPE") == "") return Refuse("482", "00006", "digital money type is missing");
            Payment p = NewPayment(s, "D", amount);
            p.Status = F("TERM_ERR_CD").Trim('0') == "" ? "3" : "1";
            p.ReadType = F("DIGITAL_MONEY_TYPE");
            p.TermTranId = F("TERM_TRAN_ID");
            p.ShopSlipNo = F("SHOP_SLIP_NO");
            Save();
            return new Reply("482").Add("RcptNo", p.ReceiptNum).Add("TransactionYMD", Ymd(p.Date)).Add("session", s.Id);
        }

        // Rows of the payment queries, named after the receipt fields that dsReceipt takes over by name.
        static Reply Rows(string code, List<Payment> found)
        {
            Reply r = new Reply(code, found.Count == 0 ? "no payment matches" : "");
            foreach (Payment p in found)
                r.Data.Add(new XElement("LIST_DATA", new XElement("receipt_num", p.ReceiptNum), new XElement("amount", p.Amount),
                    new XElement("job", p.Job), new XElement("status", p.Status), new XElement("method", p.Method),
                    new XElement("regist_date", p.Date.ToString("yyyy/MM/dd HH:mm:ss")), new XElement("shop_name", Set("ShopName")),
                    new XElement("user_name", p.UserId), new XElement("branch_name", Set("BranchName")), new XElement("shop_tel", Set("Tel")),
                    new XElement("shop_slip_no", p.ShopSlipNo), new XElement("tran_type", p.TranClass == "D" ? "e" : "t"),
                    new XElement("read_type", p.ReadType), new XElement("auto_charge", p.NameKana == null ? "0" : "1"),
                    new XElement("name_kana", p.NameKana), new XElement("ac_amount", p.AcAmount), new XElement("ac_interval", p.AcInterval),
                    new XElement("ac_count", p.AcCount), new XElement("ac_next_date", p.AcFirstDate), new XElement("ac_stop_date", p.AcStopDate)));
            return r;
        }

        static List<Payment> Find(string tranClass)
        {
            IEnumerable<Payment> q = S.Payments.Where(p => tranClass == "" || p.TranClass == tranClass);
            DateTime day;
            long amount;
            if (ParseDate(F("START_DATE"), out day)) q = q.Where(p => p.Date.Date >= day);
            if (ParseDate(F("END_DATE"), out day)) q = q.Where(p => p.Date.Date <= day);
            if (F("RECEIPT_NUM") != "") q = q.Where(p => p.ReceiptNum == F("RECEIPT_NUM"));
            if (F("STATUS") != "") q = q.Where(p => p.Status == F("STATUS"));
            if (F("SHOP_SLIP_NO") != "") q = q.Where(p => p.ShopSlipNo == F("SHOP_SLIP_NO"));
            if (F("TRAN_TYPE") != "") q = q.Where(p => (p.TranClass == "D" ? "e" : "t") == F("TRAN_TYPE"));
            if (F("TERM_TRAN_ID") != "") q = q.Where(p => p.TermTranId != null && p.TermTranId.EndsWith(F("TERM_TRAN_ID")));
            if (F("COMMIT_STATUS") != "") q = q.Where(p => p.Status == "C02" || p.Status == "C04");
            if (F("CONTINUOUS_CHARGE_FLG") == "1") q = q.Where(p => p.NameKana != null);
            if (long.TryParse(F("AMONT_MIN"), out amount)) q = q.Where(p => p.Amount >= amount);
            if (long.TryParse(F("AMONT_MAX"), out amount)) q = q.Where(p => p.Amount <= amount);
            return q.ToList();
        }

        static Payment NewPayment(Session s, string tranClass, long amount)
        {
            Payment p = new Payment { ReceiptNum = (S.NextReceipt++).ToString("D8"), TranClass = tranClass, Job = F("JOB"), Status = "C01",
                Amount = amount, Date = DateTime.Now, TermCd = s.TermCd, UserId = s.UserId };
            S.Payments.Add(p);
            return p;
        }

        static string F(string key)
        {
            string value;
            return Form != null && Form.TryGetValue(key, out value) ? value : string.Empty;
        }

        static string Set(string key)
        {
            return S.Settings.Where(x => x.Key == key).Select(x => x.Value).FirstOrDefault() ?? string.Empty;
        }

        static Session Sess() { return S.Sessions.FirstOrDefault(x => x.Id == F("session") && F("session") != ""); }
        static Terminal TerminalOf() { return S.Terminals.FirstOrDefault(x => x.TermCd == F("TERM_CD") && x.CertificationCd == F("CERTIFICATION_CD")); }
        static Payment ByReceipt(string receiptNum) { return S.Payments.FirstOrDefault(x => x.ReceiptNum == receiptNum); }
        static Payment ByTranId() { return F("TERM_TRAN_ID") == "" ? null : S.Payments.LastOrDefault(x => x.TermTranId == F("TERM_TRAN_ID")); }
        static Reply Ok(string api) { return new Reply(api + "-10:00-00000"); }
        static Reply Refuse(string api, string detail, string message) { return new Reply(api + "-10:02-" + detail, message); }
        static Reply NoSession(string api) { return new Reply(api + "-10:99-00002", "session is not valid; log in again"); }
        // The data queries' whole code for a session that is not valid (API_AUTH_SESSION_NG).
        static Reply SessionNg() { return new Reply("102", "session is not valid"); }
        static string Ymd(DateTime date) { return date.ToString("yyyyMMdd"); }

        static bool IsBase64(string text)
        {
            try { return text != "" && Convert.FromBase64String(text) != null; }
            catch (FormatException) { return false; }
        }

        static bool ParseDate(string text, out DateTime date)
        {
            return DateTime.TryParseExact(text, new[] { "yyyyMMdd", "yyyy/MM/dd", "yyyy-MM-dd" }, CultureInfo.InvariantCulture, DateTimeStyles.None, out date)
                || DateTime.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, out date);
        }

        static void Save()
        {
            if (StateFile == null) return;
            using (Stream stream = File.Create(StateFile)) Serializer.Serialize(stream, S);
        }
    }
}
