using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Threading;
using Xunit;

namespace BelmeTia.Tests
{
    /// <summary>
    /// Starts the card-reader stand-in (socat pty pair; the host needs LD_PRELOAD of
    /// libptymodem.so, which test.sh sets) and the payment-server stand-in, runs the example host
    /// with jobs against them and stops them at the end.
    /// </summary>
    public sealed class StandIns : IDisposable
    {
        public const string Register = "register 11111111-2222-3333-4444-555555555555 Counter1 login clerk secret ";
        static readonly string Dir = Path.Combine(Path.GetTempPath(), "belmetia-tests");
        readonly List<Process> processes = new List<Process>();
        readonly string here = AppDomain.CurrentDomain.BaseDirectory, app = Path.Combine(Dir, "app");
        readonly int port = 18400 + Process.GetCurrentProcess().Id % 500;

        public StandIns(string readerOptions = "")
        {
            string root = here;
            while (!Directory.Exists(Path.Combine(root, "stubs"))) root = Path.GetDirectoryName(root.TrimEnd('/'));
            Directory.CreateDirectory(Dir);
            string dev = Path.Combine(Dir, "dev");
            File.Delete(dev);
            File.Delete(Path.Combine(Dir, "state.xml"));
            Start("socat", "pty,raw,echo=0,link=" + app + " pty,raw,echo=0,link=" + dev);
            for (int i = 0; i < 50 && !File.Exists(dev); i++) Thread.Sleep(100);
            Start("mono", Path.Combine(root, "stubs/EmvReader/bin/Debug/EmvReader.exe") + " --port " + dev + " " + readerOptions);
            Start("mono", Path.Combine(root, "stubs/PaymentApi/bin/Debug/PaymentApi.exe") + " " + port + " clerk:secret " + Path.Combine(Dir, "state.xml"));
            for (int i = 0; i < 100 && !Listening(); i++) Thread.Sleep(100);
        }

        /// <summary>The payment server's stored state (terminals, accounts, payments).</summary>
        public string State { get { return File.ReadAllText(Path.Combine(Dir, "state.xml")); } }

        /// <summary>Runs the example host with the jobs, pointed at the stand-ins; returns what it printed.</summary>
        public string Host(string jobs)
        {
            ProcessStartInfo start = new ProcessStartInfo("mono", Path.Combine(here, "BelmeTiaHost.exe") + " --port " + app + " url http://127.0.0.1:" + port + " " + jobs)
            { UseShellExecute = false, RedirectStandardOutput = true, WorkingDirectory = Dir };
            using (Process host = Process.Start(start))
            {
                string output = host.StandardOutput.ReadToEnd();
                host.WaitForExit();
                Assert.True(host.ExitCode == 0, output);
                return output;
            }
        }

        bool Listening()
        {
            try { using (new System.Net.Sockets.TcpClient("127.0.0.1", port)) return true; }
            catch (System.Net.Sockets.SocketException) { return false; }
        }

        void Start(string file, string args)
        {
            Process p = Process.Start(new ProcessStartInfo(file, args) { UseShellExecute = false, RedirectStandardOutput = true });
            p.OutputDataReceived += (s, e) => { };
            p.BeginOutputReadLine();
            processes.Add(p);
        }

        public void Dispose()
        {
            for (int i = processes.Count - 1; i >= 0; i--)
                if (!processes[i].HasExited) processes[i].Kill();
        }
    }
}
