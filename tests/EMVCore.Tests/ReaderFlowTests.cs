using System;
using System.Diagnostics;
using System.IO;
using System.Threading;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Login;
using EMVCore.TorvovanTerminal.FlowState.SwipeOrInsert;
using EMVCore.TorvovanTerminal.TorvovanManager;
using Xunit;

namespace EMVCore.Tests
{
    /// <summary>
    /// Runs a flow through EAManager and Mono's SerialPort against the card-reader stand-in
    /// (stubs/EmvReader) on a socat pseudo-terminal pair. Needs socat and the serial shim
    /// (LD_PRELOAD of stubs/EmvReader's libptymodem.so, set by test.sh); without them the test fails.
    /// </summary>
    public class ReaderFlowTests
    {
        [Fact]
        public void LoginConnectsToTheReaderAndReadsItsSerial()
        {
            string dir = Path.Combine(Path.GetTempPath(), "emvcore-tests-" + Process.GetCurrentProcess().Id);
            string appPort = Path.Combine(dir, "app");
            Process socat = null, reader = null;
            EAManager manager = new EAManager();
            try
            {
                StartReader(dir, " --serial TST-0042", out socat, out reader);

                // The host's device choice: the program side of the pair.
                CallBack.SelectPriorityDeviceProcessing = (System.Collections.Generic.List<PortInfo> devices, ref string port, ref string id) => { port = appPort; id = appPort; return true; };
                LoginStateArgs args = new LoginStateArgs();
                ManualResetEvent done = new ManualResetEvent(false);
                FlowStateResult last = null;
                FlowState.DelegateDidReceiveResult next = null;
                next = (flow, result) =>
                {
                    last = result;
                    if (result.NextFlow == null) { done.Set(); return; }
                    result.NextFlow.InitWithDelegate(next, manager, flow.ClassName(), result.NextArgs).Execute();
                };
                new LoginConnect().InitWithDelegate(next, manager, null, args).Execute();

                Assert.True(done.WaitOne(30000), "no result from the login flow (is LD_PRELOAD set to stubs/EmvReader/bin/Debug/libptymodem.so?)");
                Assert.Equal(FlowStateResult.RequestState.ReceivedResponse, last.LastState);
                Assert.Equal("TST-0042", args.TerminalSerial);
            }
            finally
            {
                manager.CloseSession();
                StopReader(dir, socat, reader);
            }
        }

        [Fact]
        public void CancelWithoutSettlementClosesTheCancelingIndicator()
        {
            string dir = Path.Combine(Path.GetTempPath(), "emvcore-tests-" + Process.GetCurrentProcess().Id);
            string appPort = Path.Combine(dir, "app");
            Process socat = null, reader = null;
            EAManager manager = new EAManager();
            bool shown = false;
            try
            {
                StartReader(dir, "", out socat, out reader);
                Assert.True(manager.OpenSession(appPort), "the reader's port did not open (is LD_PRELOAD set?)");

                CallBack.ShowIndicatorProcessing = (message, cancel, canCancel, bar) => shown = true;
                CallBack.CloseIndicatorProcessing = () => shown = false;
                ManualResetEvent done = new ManualResetEvent(false);
                FlowStateResult last = null;
                // The cancel of a sale not yet settled: Abort, then ResetDevice, then the flow ends.
                new SwipeOrInsertAbortTransactionNoSettlement().InitWithDelegate((flow, result) => { last = result; done.Set(); }, manager, null, new SwipeOrInsertStateArgs()).Execute();

                Assert.True(done.WaitOne(30000), "no result from the cancel flow");
                Assert.Equal(FlowStateResult.RequestState.ReceivedResponse, last.LastState);
                Assert.False(shown, "the canceling indicator is still shown after the flow ended");
            }
            finally
            {
                CallBack.ShowIndicatorProcessing = null;
                CallBack.CloseIndicatorProcessing = null;
                manager.CloseSession();
                StopReader(dir, socat, reader);
            }
        }

        // Starts the card-reader stand-in on the device end of a socat pseudo-terminal pair in dir; the
        // program opens the other end, dir/app.
        static void StartReader(string dir, string options, out Process socat, out Process reader)
        {
            string root = AppDomain.CurrentDomain.BaseDirectory;
            while (!Directory.Exists(Path.Combine(root, "stubs")))
            {
                root = Path.GetDirectoryName(root.TrimEnd('/'));
            }
            Directory.CreateDirectory(dir);
            string devPort = Path.Combine(dir, "dev");
            socat = Process.Start(new ProcessStartInfo("socat", "pty,raw,echo=0,link=" + Path.Combine(dir, "app") + " pty,raw,echo=0,link=" + devPort) { UseShellExecute = false });
            for (int i = 0; i < 50 && !File.Exists(devPort); i++) Thread.Sleep(100);
            reader = Process.Start(new ProcessStartInfo("mono", Path.Combine(root, "stubs/EmvReader/bin/Debug/EmvReader.exe") + " --port " + devPort + options) { UseShellExecute = false, RedirectStandardOutput = true });
            reader.OutputDataReceived += (s, e) => { };
            reader.BeginOutputReadLine();
        }

        static void StopReader(string dir, Process socat, Process reader)
        {
            if (reader != null && !reader.HasExited) reader.Kill();
            if (socat != null && !socat.HasExited) socat.Kill();
            if (Directory.Exists(dir)) Directory.Delete(dir, true);
        }
    }
}
