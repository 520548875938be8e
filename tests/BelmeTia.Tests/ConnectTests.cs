using System.Collections.Generic;
using System.Text.RegularExpressions;
using BelmeTia.Common;
using BelmeTia.TorvovanTerminal.FlowState.Common.SendLog;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common.SendLog;
using EMVCore.TorvovanTerminal.TorvovanManager;
using Xunit;

namespace BelmeTia.Tests
{
    /// <summary>
    /// One test a job: Connect's entry points as the example host calls them, against the
    /// card-reader and payment-server stand-ins; what the module hands back is what the host prints.
    /// The sale's reader-log upload is also run alone, against a server that cannot be reached.
    /// </summary>
    public class ConnectTests
    {
        static string Receipt(string output)
        {
            Match m = Regex.Match(output, "back to terminal: ResponseCode = Success, ReceiptNum = (\\d+)");
            Assert.True(m.Success, output);
            return m.Groups[1].Value;
        }

        [Fact]
        public void InitialSettingRegistersTheTerminalAtTheServerOfTheSettings()
        {
            using (StandIns s = new StandIns())
            {
                string output = s.Host("register 11111111-2222-3333-4444-555555555555 Counter1");
                Assert.Contains("result: 050-10:00-00000", output);
                Assert.Contains("RESPONSE_TCD = 00000001", output);
                Assert.Contains("<Identifier>", s.State);
            }
        }

        [Fact]
        public void LoginOpensASessionWithTheShopProfile()
        {
            using (StandIns s = new StandIns())
            {
                string output = s.Host(StandIns.Register);
                Assert.Contains("result: 112-10:00-00000", output);
                Assert.Matches("SessionID = [0-9a-f]{32}", output);
            }
        }

        [Fact]
        public void RefusedLoginShowsTheServersMessage()
        {
            using (StandIns s = new StandIns())
            {
                string output = s.Host("register 11111111-2222-3333-4444-555555555555 Counter1 login clerk wrong");
                Assert.Contains("/ user ID or password is wrong", output);
                Assert.Contains("result: 112-10:02-00001", output);
                Assert.DoesNotContain("SessionID", output);
            }
        }

        [Fact]
        public void ChipSaleWithPinReturnsTheReceipt()
        {
            using (StandIns s = new StandIns("--card ic"))
            {
                string output = s.Host(StandIns.Register + "sale 1200");
                Assert.Contains("MSG_EMV_ENTER_PIN", output);
                Assert.Contains("<ReceiptNum>" + Receipt(output) + "</ReceiptNum>", s.State);
                Assert.Contains("<ReadType>IC</ReadType>", s.State);
            }
        }

        [Fact]
        public void SwipeSaleIsSignedAndReturnsTheReceipt()
        {
            using (StandIns s = new StandIns("--card swipe"))
            {
                Receipt(s.Host(StandIns.Register + "sale 800"));
                Assert.Contains("<ReadType>MS</ReadType>", s.State);
                Assert.Contains("<Status>C02</Status>", s.State);
            }
        }

        [Fact]
        public void ReaderLogUploadToAnUnreachableServerEndsOnceWithAnError()
        {
            // The reader log that follows a sale, sent while the server cannot be reached.
            PawAppDelegate.FrameworkURL = "http://127.0.0.1:1/";
            PawAppDelegate.IsSendReaderLog = "1";
            List<FlowStateResult.RequestState> results = new List<FlowStateResult.RequestState>();
            new SendLogSendEx().InitWithDelegate((flow, result) => results.Add(result.LastState), new EAManager(), null,
                new SendLogStateArgs { TerminalSerial = "TST-0042", LogFile = new byte[] { 1, 2, 3 } }).Execute();
            Assert.Equal(FlowStateResult.RequestState.Error, Assert.Single(results));
        }

        [Fact]
        public void DeclinedPaymentOffersARetryAndNoReceipt()
        {
            using (StandIns s = new StandIns("--card ic --limit 1000"))
            {
                string output = s.Host(StandIns.Register + "sale 1200");
                Assert.Contains("payment to be retried", output);
                Assert.DoesNotContain("ResponseCode = Success", output);
            }
        }

        [Fact]
        public void CommitSettlementSignsTheSale()
        {
            using (StandIns s = new StandIns("--card ic"))
            {
                string receipt = Receipt(s.Host(StandIns.Register + "sale 500"));
                Assert.DoesNotContain("<Status>C02</Status>", s.State);
                Assert.Equal(receipt, Receipt(s.Host(StandIns.Register + "commit 500 " + receipt + " 0")));
                Assert.Contains("<Status>C02</Status>", s.State);
                // A second commit is refused, with the server's reason in the message.
                Assert.Contains("the payment is not awaiting a signature", s.Host(StandIns.Register + "commit 500 " + receipt + " 0"));
            }
        }

        [Fact]
        public void VoidCancelsTheSaleUnderANewReceipt()
        {
            using (StandIns s = new StandIns("--card ic"))
            {
                string receipt = Receipt(s.Host(StandIns.Register + "sale 500"));
                Assert.NotEqual(receipt, Receipt(s.Host(StandIns.Register + "void 500 " + receipt)));
                Assert.Contains("<Original>" + receipt + "</Original>", s.State);
            }
        }

        [Fact]
        public void ChangedPasswordIsTheOneThatLogsIn()
        {
            using (StandIns s = new StandIns())
            {
                string output = s.Host(StandIns.Register + "password secret secret2 login clerk secret login clerk secret2");
                Assert.Matches("job: password\\s+result: 112-10:00-00000.*job: login[^j]*result: 112-10:02-00001.*job: login[^j]*result: 112-10:00-00000", Regex.Replace(output, "\\s+", " "));
            }
        }

        [Fact]
        public void TerminalStatusReadsTheReader()
        {
            using (StandIns s = new StandIns("--serial TST-0042 --battery 55"))
            {
                Assert.Contains("reader: serial TST-0042, battery 55%", s.Host(StandIns.Register + "status"));
            }
        }
    }
}
