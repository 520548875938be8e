// Stand-in for the StarPay QR code payment API (a payment center on the internet), which cannot be
// had. Written from 012_IxneVik's frm36StarPay / mod36StarPay: JSON posts to <base>mchpos/<name>
// (the base URL is M_SYSF slot 77 PARA4), answered with flat JSON objects whose values hold no ','
// or ':' (the program splits the answer on them). Requests are signed as the program signs them:
// MD5 (upper-case hex) of "name=value" pairs in name order, joined with '&', plus "&key=<SecretKey>";
// the SecretKey is issued by signin. Payments are kept in memory for the life of the process.
//   signin        any DeviceId -> SecretKey, shop data for the receipt
//   pay           AuthCode (the scanned code) picks the brand by its first digits; amount and limit checked
//   payQuery      state of a TradeNo
//   revoke        closes an open payment of a TradeNo
//   refund        refunds RefundFee of a payment (TradeNo / OutTradeNo), at most its remaining amount
//   recordQuery2  number of payments of a DeviceId
//   serviceDetect the brands and their code patterns
// An unknown or unsigned device is answered POS_NEED_SIGNIN, a wrong signature PARAM_ERROR.
// Start: mono StarPayApi.exe [prefix, default http://127.0.0.1:15392/]
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Security.Cryptography;
using System.Text;
using System.Text.RegularExpressions;

namespace StarPayApi
{
    static class Program
    {
        class Trade { public string DeviceId, TradeNo, OutTradeNo, TradeType, TradeTime, State; public int Amount, Refunded; }

        // Brands and the first digits of their payment codes.
        static readonly string[][] Brands = {
            new[] { "PAYPAY", "^2[5-9]" }, new[] { "LINEPAY", "^3" }, new[] { "RAKUTENPAY", "^4" },
            new[] { "DPAY", "^5" }, new[] { "MERPAY", "^6" }, new[] { "AUPAY", "^7" }, new[] { "ALIPAY", "^8" } };
        const int PayLimit = 1000000;

        static readonly Dictionary<string, string> Keys = new Dictionary<string, string>();
        static readonly List<Trade> Trades = new List<Trade>();
        static int Sequence;

        static void Main(string[] args)
        {
            string prefix = args.Length > 0 ? args[0] : "http://127.0.0.1:15392/";
            HttpListener listener = new HttpListener();
            listener.Prefixes.Add(prefix);
            listener.Start();
            Console.WriteLine("StarPay stand-in on " + prefix);
            while (true)
            {
                HttpListenerContext ctx = listener.GetContext();
                string name = ctx.Request.Url.AbsolutePath.TrimEnd('/');
                name = name.Substring(name.LastIndexOf('/') + 1);
                Dictionary<string, string> q = new Dictionary<string, string>(), answer;
                try
                {
                    using (StreamReader reader = new StreamReader(ctx.Request.InputStream, Encoding.UTF8))
                        answer = Answer(name, q = Parse(reader.ReadToEnd()));
                }
                catch (Exception ex) { answer = Fail("OTHER_ERROR", ex.GetType().Name); }
                // Answers are signed like the requests, with the device's key (none before sign-in).
                string secret;
                answer["Nonce"] = Guid.NewGuid().ToString("N");
                answer["Sign"] = Sign(answer, Keys.TryGetValue(Value(q, "DeviceId"), out secret) ? secret : "");
                byte[] body = Encoding.UTF8.GetBytes("{" + string.Join(",", answer.Select(p => "\"" + p.Key + "\":" + (p.Value.StartsWith("[") ? p.Value : "\"" + p.Value + "\""))) + "}");
                ctx.Response.ContentType = "application/json; charset=utf-8";
                ctx.Response.OutputStream.Write(body, 0, body.Length);
                ctx.Response.Close();
                Console.WriteLine(name + " -> " + answer["Result"]);
            }
        }

        static Dictionary<string, string> Parse(string json)
        {
            Dictionary<string, string> values = new Dictionary<string, string>();
            foreach (Match m in Regex.Matches(json, "\"(\\w+)\"\\s*:\\s*\"([^\"]*)\""))
                values[m.Groups[1].Value] = m.Groups[2].Value;
            return values;
        }

        static string Sign(Dictionary<string, string> values, string key)
        {
            string text = string.Join("&", values.Where(p => p.Key != "Sign" && !p.Value.StartsWith("[")).OrderBy(p => p.Key, StringComparer.Ordinal).Select(p => p.Key + "=" + p.Value)) + "&key=" + key;
            using (MD5 md5 = MD5.Create())
                return string.Concat(md5.ComputeHash(Encoding.UTF8.GetBytes(text)).Select(b => b.ToString("X2")));
        }

        static Dictionary<string, string> Fail(string result, string desc)
        {
            return new Dictionary<string, string> { { "Result", result }, { "ResultDesc", desc } };
        }

        static Dictionary<string, string> Ok(params string[] pairs)
        {
            Dictionary<string, string> answer = new Dictionary<string, string> { { "Result", "SUCCESS" }, { "ResultDesc", "OK" } };
            for (int i = 0; i < pairs.Length; i += 2) answer[pairs[i]] = pairs[i + 1];
            return answer;
        }

        static string Value(Dictionary<string, string> q, string name)
        {
            string v;
            return q.TryGetValue(name, out v) ? v : "";
        }

        static Dictionary<string, string> Answer(string name, Dictionary<string, string> q)
        {
            string device = Value(q, "DeviceId"), secret;
            if (name == "signin")
            {
                if (device == "" || Value(q, "LicenseNo") == "") return Fail("PARAM_ERROR", "DeviceId LicenseNo required");
                Keys[device] = secret = Guid.NewGuid().ToString("N");
                return Ok("SecretKey", secret, "LicenseInfo", Value(q, "LicenseNo"), "DeviceNo", Value(q, "DeviceNo"),
                          "ReceiptInfo", "STARPAY STAND-IN SHOP", "Category", "01", "EntCode", "9999", "ShopCode", "00001");
            }
            if (!Keys.TryGetValue(device, out secret)) return Fail("POS_NEED_SIGNIN", "sign in first");
            if (Sign(q, secret) != Value(q, "Sign")) return Fail("PARAM_ERROR", "bad signature");

            Trade trade = Trades.LastOrDefault(t => t.TradeNo == Value(q, "TradeNo"));
            switch (name)
            {
                case "pay":
                    string code = Value(q, "AuthCode");
                    int amount;
                    if (code == "") return Fail("AUTH_CODE_ERROR", "no payment code");
                    string[] brand = Brands.FirstOrDefault(b => Regex.IsMatch(code, b[1]));
                    if (brand == null) return Fail("AUTH_CODE_INVALID", "unknown payment code");
                    if (!int.TryParse(Value(q, "OrderAmount"), out amount) || amount <= 0) return Fail("PARAM_ERROR", "OrderAmount");
                    if (amount > PayLimit) return Fail("PAY_LIMIT", "over " + PayLimit);
                    if (trade != null) return Fail("OUT_TRADE_NO_INVALID", "TradeNo used");
                    trade = new Trade { DeviceId = device, TradeNo = Value(q, "TradeNo"), OutTradeNo = "SP" + (++Sequence).ToString("D10"),
                                        TradeType = brand[0], TradeTime = DateTime.Now.ToString("yyyyMMddHHmmss"), State = "PAYED", Amount = amount };
                    Trades.Add(trade);
                    return Ok("TradeType", trade.TradeType, "OutTradeNo", trade.OutTradeNo, "TradeNo", trade.TradeNo, "TradeTime", trade.TradeTime,
                              "BankType", trade.TradeType, "OrderAmount", amount.ToString(), "Currency", "JPY");
                case "payQuery":
                    if (trade == null) return Fail("OUT_TRADE_NO_INVALID", "no such trade");
                    return Ok("TradeType", trade.TradeType, "OutTradeNo", trade.OutTradeNo, "TradeNo", trade.TradeNo, "TradeTime", trade.TradeTime,
                              "TradeState", trade.State, "BankType", trade.TradeType, "OrderAmount", trade.Amount.ToString(), "Currency", "JPY");
                case "revoke":
                    if (trade == null || trade.State != "PAYED" || trade.Refunded > 0) return Fail("OUT_TRADE_NO_INVALID", "no open trade");
                    trade.State = "CLOSED";
                    return Ok();
                case "refund":
                    int fee;
                    trade = Trades.LastOrDefault(t => t.TradeNo == Value(q, "TradeNo") && (Value(q, "OutTradeNo") == "" || t.OutTradeNo == Value(q, "OutTradeNo")));
                    if (trade == null || trade.State == "CLOSED") return Fail("OUT_TRADE_NO_INVALID", "no such trade");
                    if (!int.TryParse(Value(q, "RefundFee"), out fee) || fee <= 0) return Fail("PARAM_ERROR", "RefundFee");
                    if (fee > trade.Amount - trade.Refunded) return Fail("EXCEED_MAX_LIMIT", "more than paid");
                    trade.Refunded += fee;
                    if (trade.Refunded == trade.Amount) trade.State = "CLOSEDREFUNDED";
                    return Ok("TradeType", trade.TradeType, "OutTradeNo", trade.OutTradeNo, "TradeNo", trade.TradeNo, "RefundNo", Value(q, "RefundNo"),
                              "OrderAmount", trade.Amount.ToString(), "RefundAmount", fee.ToString(), "RefundTime", DateTime.Now.ToString("yyyyMMddHHmmss"));
                case "recordQuery2":
                    return Ok("Count", Trades.Count(t => t.DeviceId == device).ToString());
                case "serviceDetect":
                    return Ok("TradeTypes", "[" + string.Join(",", Brands.Select(b => "{\"Pattern\":\"" + b[1] + "\",\"TradeType\":\"" + b[0] + "\"}")) + "]");
            }
            return Fail("PARAM_ERROR", "unknown request " + name);
        }
    }
}
