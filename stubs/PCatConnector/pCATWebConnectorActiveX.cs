// Stand-in for the pCAT web connector ActiveX control (dranoNor web connector), which cannot be had.
// Found through Microsoft.VisualBasic CreateObject by its ProgId when this assembly lies beside the
// program. Each call posts its settings as a form to EndPointAddress (the connector program, see
// Program.cs) and raises the control's events from the form-encoded answer.
using System;
using System.Collections.Specialized;
using System.Net;
using System.Runtime.InteropServices;
using System.Text;
using torbeLix;

namespace PCatConnector
{
    [ProgId("torbeLix.pCATWebConnectorActiveX"), ClassInterface(ClassInterfaceType.None)]
    public class pCATWebConnectorActiveX : _DpCATWebConnectorActiveX, _DpCATWebConnectorActiveXEvents_Event
    {
        public string EndPointAddress { get; set; }
        public string CertficationCD { get; set; }
        public string OrderID { get; set; }
        public int Amount { get; set; }
        public string Job { get; set; }
        public int Method { get; set; }
        public int PTimes { get; set; }
        public string PreReceiptNum { get; set; }
        public bool Receipt { get; set; }
        public bool UsePayID { get; set; }
        public string Opt1 { get; set; }
        public string Opt2 { get; set; }
        public string Opt3 { get; set; }
        public string Opt4 { get; set; }
        public string Opt5 { get; set; }

        // The connector's answer to the last successful Authorize.
        private NameValueCollection result = new NameValueCollection();
        public string X_OrderID => result["X_OrderID"];
        public string X_ReceiptNum => result["X_ReceiptNum"];
        public string X_RefApproved => result["X_RefApproved"];
        public string X_RefForwarded => result["X_RefForwarded"];
        public string X_Card => result["X_Card"];
        public string X_Expire => result["X_Expire"];
        public string X_CardBrand => result["X_CardBrand"];
        public string X_RegistDate => result["X_RegistDate"];
        public string X_AID => result["X_AID"];
        public string X_AC_MemberID => result["X_AC_MemberID"];
        public string X_PayID => result["X_PayID"];
        public string X_TermCode => result["X_TermCode"];
        public string X_Merchant => result["X_Merchant"];
        public string X_MerchantTel => result["X_MerchantTel"];
        public string X_ApplicationLabel => result["X_ApplicationLabel"];
        public string X_RefForwardedName => result["X_RefForwardedName"];
        public string X_Signature => result["X_Signature"];

        public event _DpCATWebConnectorActiveXEvents_OnConnectedEventHandler OnConnected;
        public event _DpCATWebConnectorActiveXEvents_OnDisConnectedEventHandler OnDisConnected;
        public event _DpCATWebConnectorActiveXEvents_OnSuccessEventHandler OnSuccess;
        public event _DpCATWebConnectorActiveXEvents_OnErrorEventHandler OnError;
        public event _DpCATWebConnectorActiveXEvents_OnMessageEventHandler OnMessage;
        public event _DpCATWebConnectorActiveXEvents_ReadyStateChangeEventHandler ReadyStateChange;

        public pCATWebConnectorActiveX() { Init(); }

        public void Init()
        {
            EndPointAddress = CertficationCD = OrderID = Job = PreReceiptNum = Opt1 = Opt2 = Opt3 = Opt4 = Opt5 = "";
            Amount = Method = PTimes = 0;
            Receipt = UsePayID = false;
            result = new NameValueCollection();
        }

        public void Connect()
        {
            if (Post("connect", "Connect") != null) OnConnected?.Invoke();
        }

        public void Authorize()
        {
            NameValueCollection answer = Post("authorize", "Authorize");
            if (answer == null) return;
            result = answer;
            OnMessage?.Invoke(answer["statuscd"], answer["message"]);
            OnSuccess?.Invoke("Authorize");
        }

        public void Exit()
        {
            if (Post("exit", "Exit") != null) OnDisConnected?.Invoke();
        }

        // Posts the settings; returns the answer, or raises OnError and returns null.
        private NameValueCollection Post(string path, string method)
        {
            NameValueCollection answer;
            try
            {
                NameValueCollection form = new NameValueCollection {
                    { "CertficationCD", CertficationCD }, { "OrderID", OrderID }, { "Amount", Amount.ToString() },
                    { "Job", Job }, { "Method", Method.ToString() }, { "PTimes", PTimes.ToString() },
                    { "PreReceiptNum", PreReceiptNum }, { "Receipt", Receipt.ToString() }, { "UsePayID", UsePayID.ToString() },
                    { "Opt1", Opt1 }, { "Opt2", Opt2 }, { "Opt3", Opt3 }, { "Opt4", Opt4 }, { "Opt5", Opt5 } };
                using (WebClient web = new WebClient())
                    answer = ParseForm(Encoding.UTF8.GetString(web.UploadValues(EndPointAddress.TrimEnd('/') + "/" + path, form)));
            }
            catch (Exception ex)
            {
                // 997: the connector could not be reached; the screen offers a retry.
                OnError?.Invoke("997", ex.Message, method);
                return null;
            }
            if (answer["result"] == "OK") return answer;
            OnError?.Invoke(answer["errorcd"], answer["message"], method);
            return null;
        }

        public static NameValueCollection ParseForm(string text)
        {
            NameValueCollection values = new NameValueCollection();
            foreach (string pair in text.Split(new[] { '&' }, StringSplitOptions.RemoveEmptyEntries))
            {
                string[] kv = pair.Split(new[] { '=' }, 2);
                values[WebUtility.UrlDecode(kv[0])] = kv.Length > 1 ? WebUtility.UrlDecode(kv[1]) : "";
            }
            return values;
        }
    }
}
