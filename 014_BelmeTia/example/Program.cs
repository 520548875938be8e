// Example host of 014_BelmeTia, which has no shell of its own: it sets the callbacks that the module
// calls (messages, indicator, reader port, pay-method choice, results), creates Connect, calls the
// entry points named on the command line one after the other and prints what comes back.
// Dialogs are answered as a user would: OK (Yes), the first payment method and the first count.
// Start (from a working folder; the module's AppSettings.txt lies beside this program):
//   mono BelmeTiaHost.exe [--port /tmp/ttyEMV1] JOB...
// JOB: url URL | register IDENTIFIER NAME | login USER PASSWORD | password OLD NEW | sale AMOUNT
//      | void AMOUNT RECEIPT | return AMOUNT RECEIPT | commit AMOUNT RECEIPT AUTHMODE | status
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using System.Windows;
using BelmeTia.Common;
using BelmeTia.Others.Http;
using BelmeTia.Utility;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.TerminalStatus;
using EMVCore.TorvovanTerminal.TorvovanManager;

namespace BelmeTiaHost
{
    public static class Program
    {
        static readonly AutoResetEvent Done = new AutoResetEvent(false);

        public static int Main(string[] args)
        {
            string port = "/tmp/ttyEMV1";
            List<string> jobs = args.ToList();
            if (jobs.Count > 1 && jobs[0] == "--port") { port = jobs[1]; jobs.RemoveRange(0, 2); }
            if (jobs.Count > 1 && jobs[0] == "url")
            {
                // Points the module at the payment server (FrameworkURL) and the terminal management server
                // (DownloadURL), here one server, in AppSettings.txt as SettingsXML keeps it.
                SettingsXML.Read();
                SettingsXML.Value.TermInfo.FrameworkURL = Convert.ToBase64String(new TripleDesEx().Encryptor(jobs[1]));
                SettingsXML.Value.TermInfo.DownloadURL = SettingsXML.Value.TermInfo.FrameworkURL;
                SettingsXML.Save();
                jobs.RemoveRange(0, 2);
            }

            ShowMessages.ShowMessageProcessing = (message, caption, button, image) =>
            {
                Console.WriteLine("message: {0} / {1}", caption, message);
                return button == MessageBoxButton.YesNo || button == MessageBoxButton.YesNoCancel ? MessageBoxResult.Yes : MessageBoxResult.OK;
            };
            CallBack.ShowIndicatorProcessing = (message, cancel, canCancel, bar) => Console.WriteLine("indicator: " + message);
            CallBack.SelectPriorityDeviceProcessing = (List<PortInfo> devices, ref string portName, ref string id) => { portName = port; id = port; return true; };
            CallBack.IsRunAdmin = () => false;
            PawCallBack.OnInitialized = choices =>
            {
                // The swipe's payment choice: the first method and count the server offered.
                var lists = choices as Dictionary<string, List<string>>;
                if (lists != null)
                    ThreadPool.QueueUserWorkItem(_ => CallBack.SelectedPayMethodProcessing(new Dictionary<string, string> {
                        { "PayMethod", lists["PayMethod"].First() }, { "PayTimes", lists["PayTimes"].First() } }));
                return null;
            };
            PawCallBack.APIResultCallback = result =>
            {
                TypeResultData data = (TypeResultData)result;
                Console.WriteLine("result: {0} {1}", data.ResultCd, data.ErrorMessage);
                foreach (System.Collections.DictionaryEntry entry in data.ResultData) Console.WriteLine("  {0} = {1}", entry.Key, entry.Value);
                Done.Set();
                return null;
            };
            CallBack.BackToTerminal = result =>
            {
                Console.WriteLine("back to terminal" + (result == null ? "" : ": " + string.Join(", ", result.Select(p => p.Key + " = " + p.Value))));
                Done.Set();
            };
            CallBack.Logout = () => { Console.WriteLine("logout"); Done.Set(); };
            CallBack.RetryPaymentProcessing = () => { Console.WriteLine("payment to be retried"); Done.Set(); };
            CallBack.ConfirmCardReaderInfoProcessing = () =>
            {
                Console.WriteLine("reader: serial {0}, battery {1}%, OS {2}, MPI {3}, update {4}", TerminalStatusInfo.SerialNo,
                    TerminalStatusInfo.BatteryPercent, TerminalStatusInfo.OSVer, TerminalStatusInfo.MPIVer, TerminalStatusInfo.ExistsUpdate);
                Done.Set();
            };

            BelmeTia.Connect.Connect connect = new BelmeTia.Connect.Connect();
            for (int i = 0; i < jobs.Count; i++)
            {
                Console.WriteLine("job: " + jobs[i]);
                switch (jobs[i])
                {
                    case "register": connect.InitialSetting(0, jobs[++i], jobs[++i]); break;
                    case "login": connect.Login(jobs[++i], jobs[++i]); break;
                    case "password": connect.ChangePassword(jobs[++i], jobs[++i]); break;
                    case "sale": connect.StartSettlement(ulong.Parse(jobs[++i])); break;
                    case "void": connect.StartSettlement(ulong.Parse(jobs[++i]), false, jobs[++i]); break;
                    case "return": connect.StartSettlement(ulong.Parse(jobs[++i]), true, jobs[++i]); break;
                    case "commit": connect.CommitSettlement(jobs[++i], jobs[++i], jobs[++i]); break;
                    case "status": connect.TerminalStatus(); break;
                    default: Console.Error.WriteLine("unknown job " + jobs[i]); return 2;
                }
                if (!Done.WaitOne(120000)) { Console.WriteLine("no answer"); return 1; }
            }
            return 0;
        }
    }
}
