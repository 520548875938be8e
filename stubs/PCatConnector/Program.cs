// Stand-in for the pCAT web connector program (dranoNor web connector and its card terminal), which
// cannot be had. A small HTTP server for the stand-in control (pCATWebConnectorActiveX.cs): form posts
// to /connect, /authorize and /exit, answered form-encoded with result=OK or result=NG&errorcd=&message=.
// Authorize runs the jobs CHECK, CAPTURE, VOID and RETURN from the amount and options sent and keeps
// its transactions in PCatConnector.tsv beside the program.
// Start: mono PCatConnector.exe [prefix, default http://127.0.0.1:15390/] [certification code to require] [card number]
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;

namespace PCatConnector
{
    static class Program
    {
        class Txn { public string Receipt, Job, OrderID, Pre; public int Amount; }

        static readonly List<Txn> Txns = new List<Txn>();
        static readonly string Store = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PCatConnector.tsv");
        static readonly Random Rng = new Random();
        static string RequiredCode = "", Card = "4111111111111111";

        static void Main(string[] args)
        {
            string prefix = args.Length > 0 ? args[0] : "http://127.0.0.1:15390/";
            if (args.Length > 1) RequiredCode = args[1];
            if (args.Length > 2) Card = args[2];
            if (File.Exists(Store))
                foreach (string[] f in File.ReadAllLines(Store).Select(l => l.Split('\t')))
                    Txns.Add(new Txn { Receipt = f[0], Job = f[1], OrderID = f[2], Amount = int.Parse(f[3]), Pre = f[4] });
            HttpListener listener = new HttpListener();
            listener.Prefixes.Add(prefix);
            listener.Start();
            Console.WriteLine("pCAT connector stand-in on " + prefix);
            while (true)
            {
                HttpListenerContext ctx = listener.GetContext();
                NameValueCollection answer;
                try
                {
                    using (StreamReader reader = new StreamReader(ctx.Request.InputStream, Encoding.UTF8))
                        answer = Answer(ctx.Request.Url.AbsolutePath.Trim('/'), pCATWebConnectorActiveX.ParseForm(reader.ReadToEnd()));
                }
                catch (Exception ex) { answer = Refuse("900", ex.Message); }
                byte[] body = Encoding.UTF8.GetBytes(string.Join("&", answer.AllKeys.Select(k => k + "=" + WebUtility.UrlEncode(answer[k]))));
                ctx.Response.ContentType = "application/x-www-form-urlencoded; charset=utf-8";
                ctx.Response.OutputStream.Write(body, 0, body.Length);
                ctx.Response.Close();
                Console.WriteLine(ctx.Request.Url.AbsolutePath + " -> " + answer["result"] + " " + answer["errorcd"] + " " + answer["X_ReceiptNum"]);
            }
        }

        static NameValueCollection Refuse(string errorcd, string message)
        {
            return new NameValueCollection { { "result", "NG" }, { "errorcd", errorcd }, { "message", message } };
        }

        // A capture or check stays open until a later transaction names it as its PreReceiptNum.
        static Txn Open(string receipt, string job)
        {
            return Txns.FirstOrDefault(t => t.Receipt == receipt && t.Job == job && !Txns.Any(u => u.Pre == receipt));
        }

        static NameValueCollection Answer(string path, NameValueCollection q)
        {
            if (q["CertficationCD"] == "" || (RequiredCode != "" && q["CertficationCD"] != RequiredCode))
                return Refuse("801", "認証コードが正しくありません。");
            if (path == "connect" || path == "exit") return new NameValueCollection { { "result", "OK" } };
            if (path != "authorize") return Refuse("900", "不明な要求です: " + path);

            string job = q["Job"], pre = q["PreReceiptNum"] ?? "";
            int amount = int.Parse(q["Amount"]), method = int.Parse(q["Method"]), times = int.Parse(q["PTimes"]);
            if (string.IsNullOrEmpty(q["OrderID"])) return Refuse("802", "オーダーIDがありません。");
            if (!new[] { "CHECK", "CAPTURE", "VOID", "RETURN" }.Contains(job)) return Refuse("802", "処理区分が正しくありません: " + job);
            if (amount < 0 || (amount == 0 && job != "CHECK")) return Refuse("802", "金額が正しくありません: " + amount);
            if (!new[] { 10, 21, 61, 80 }.Contains(method) || (method == 61 && times < 2)) return Refuse("802", "支払方法が正しくありません: " + method + "/" + times);
            Txn original = null;
            if (job == "CAPTURE" && pre != "" && (original = Open(pre, "CHECK")) == null)
                return Refuse("803", "有効性判定の伝票がありません: " + pre);
            if (job == "CAPTURE" && Txns.Any(t => t.OrderID == q["OrderID"] && Open(t.Receipt, "CAPTURE") != null))
                return Refuse("804", "このオーダーIDは売上済みです: " + q["OrderID"]);
            if ((job == "VOID" || job == "RETURN") && (original = Open(pre, "CAPTURE")) == null)
                return Refuse("803", "取消・返品できる売上伝票がありません: " + pre);
            if (job == "VOID" && amount != original.Amount) return Refuse("805", "取消金額が売上金額と違います。");
            if (job == "RETURN" && amount > original.Amount) return Refuse("805", "返品金額が売上金額を超えています。");

            Txn txn = new Txn { Receipt = (Txns.Count + 1).ToString("D5"), Job = job, OrderID = q["OrderID"], Amount = amount, Pre = pre };
            Txns.Add(txn);
            File.AppendAllText(Store, string.Join("\t", txn.Receipt, txn.Job, txn.OrderID, txn.Amount, txn.Pre) + "\n");

            string brand = Card.StartsWith("4") ? "VISA" : Card.StartsWith("5") ? "MASTER" : Card.StartsWith("35") ? "JCB" : Card.StartsWith("3") ? "AMEX" : "OTHER";
            string aid = brand == "VISA" ? "A0000000031010" : brand == "MASTER" ? "A0000000041010" : brand == "JCB" ? "A0000000651010" : "A00000002501";
            string approved = Rng.Next(1000000).ToString("D6");
            bool sign = job == "CAPTURE" && amount > 10000;
            return new NameValueCollection {
                { "result", "OK" },
                { "statuscd", sign ? "18" : "0" },
                // The screen shows the text from the 13th character on.
                { "message", (sign ? "サイン（必須）です。" : "処理が完了しました。") + "\r\n" + job + " 伝票番号 " + txn.Receipt + " 承認番号 " + approved },
                { "X_OrderID", q["OrderID"] }, { "X_ReceiptNum", txn.Receipt }, { "X_RefApproved", approved },
                { "X_RefForwarded", brand.Substring(0, 2) }, { "X_RefForwardedName", brand }, { "X_CardBrand", brand },
                { "X_Card", new string('*', Card.Length - 4) + Card.Substring(Card.Length - 4) }, { "X_Expire", "XX/XX" },
                { "X_RegistDate", DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss") }, { "X_AID", aid }, { "X_ApplicationLabel", brand + " CREDIT" },
                { "X_AC_MemberID", "" }, { "X_PayID", q["UsePayID"] == "True" ? "PAY" + txn.Receipt : "" },
                { "X_TermCode", Environment.MachineName }, { "X_Merchant", "PCAT STAND-IN" }, { "X_MerchantTel", "" },
                { "X_Signature", sign ? "1" : "0" } };
        }
    }
}
