/*
 * Drives PosTbk against the terminal program through PtyTerminal. Each ResponseChange event is
 * collected in arrival order, and the awaited Sale or Poll is checked alongside the terminal's
 * printed log. Token cancellation is covered both by the caller cancelling mid-sale and by a
 * silent terminal outlasting the token. The Close call that follows a cancelled sale must leave
 * the PosTbk usable for the next sale. Utils.ExtractPrintField is also checked on its own.
 */
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using PosTbkCs.Defaults;
using PosTbkCs.Defaults.Exceptions;
using PosTbkCs.Defaults.Identities;
using Xunit;

namespace PosTbkCs.Tests
{
    public class PosTbkTests
    {
        [Fact]
        public async Task SaleReachesTerminalAndReturnsApprovedReplyAfterIntermediateMessages()
        {
            using (var terminal = new PtyTerminal("TbkTerminal.exe"))
            {
                var tbk = new PosTbk(terminal.HostPort, Enums.TipoEquipoTbk.PosAutoServicio, 5000);
                var responses = new List<TbkResponseEventArgs>();
                tbk.ResponseChange += (sender, e) => responses.Add(e);

                // The token cancels after 15000 ms, so a stuck sale ends the test instead of
                // hanging it.
                await tbk.Sale(new CancellationTokenSource(15000).Token, 1500, "77", true);

                // Printed waits up to about five seconds (100 × 50 ms) for the terminal to log the
                // frame it received and its LRC check; the whole log is the failure message.
                Assert.True(terminal.Printed("RX 0200|1500|77|1|1| (LRC ok)"), terminal.Output);
                // Event codes must arrive in exactly this order, ending with 0 for the final
                // reply.
                Assert.Equal(new[] { 103, 104, 78, 79, 82, 0 }, responses.Select(r => r.ResponseCode));
                var reply = responses.Last();
                Assert.True(reply.Success);
                Assert.Equal(210, reply.FunctionCode);
                // The final reply's print field must parse into voucher text.
                Assert.True(Utils.ExtractPrintField(reply.Response, out string voucher));
                Assert.Contains("MONTO $1500", voucher);
            }
        }

        [Fact]
        public async Task SaleCancelledAtTheCardPromptSendsNothingMoreAndTheNextSaleGetsItsOwnReply()
        {
            // The true flag also passes HostPort to the terminal program.
            using (var terminal = new PtyTerminal("TbkTerminal.exe", true))
            {
                var tbk = new PosTbk(terminal.HostPort, Enums.TipoEquipoTbk.PosIntegrado, 5000);
                var cancel = new CancellationTokenSource();
                var responses = new List<TbkResponseEventArgs>();
                // The cashier cancels at the card prompt (78) and closes the port: nothing more of that sale is sent.
                tbk.ResponseChange += (sender, e) =>
                {
                    responses.Add(e);
                    // Cancelling from inside the handler happens while Sale is still running,
                    // which makes Sale throw.
                    if (e.ResponseCode == 78) cancel.Cancel();
                };

                await Assert.ThrowsAsync<TransbankTokenCanceledException>(() => tbk.Sale(cancel.Token, 2000, "1"));
                tbk.Close();
                // The 2.5 s pause gives any late frame from the cancelled sale time to show up in
                // Output before the check.
                Thread.Sleep(2500);
                Assert.DoesNotContain("TX 0900|82", terminal.Output);
                // Reuses the same PosTbk after Close; the last reply must carry 1500, proving it
                // belongs to this sale and is not left over from the cancelled one.
                await tbk.Sale(new CancellationTokenSource(15000).Token, 1500, "2");

                Assert.Equal(0, responses.Last().ResponseCode);
                Assert.Contains("|1500|", responses.Last().Response);
            }
        }

        [Fact]
        public async Task PollIsAcknowledgedByTheSelfServiceTerminal()
        {
            using (var terminal = new PtyTerminal("TbkTerminal.exe"))
            {
                var tbk = new PosTbk(terminal.HostPort, Enums.TipoEquipoTbk.Verifone, 3000);

                Assert.True(await tbk.Poll(1));
                Assert.True(terminal.Printed("RX 0100 (LRC ok)"), terminal.Output);
            }
        }

        [Fact]
        public async Task SaleOnSilentTerminalEndsWhenTheTokenRunsOut()
        {
            // No program is started, so the port never answers.
            using (var terminal = new PtyTerminal(null))
            {
                var tbk = new PosTbk(terminal.HostPort, Enums.TipoEquipoTbk.AutoServicio, 1000);

                // The 1500 ms token runs out first, and the result is the same exception as a
                // caller's cancel.
                await Assert.ThrowsAsync<TransbankTokenCanceledException>(() => tbk.Sale(new CancellationTokenSource(1500).Token, 500, "9"));
                tbk.Close();
            }
        }

        [Fact]
        public void PrintFieldIsRejectedWhenNotMadeOfWholeLines()
        {
            // A reply whose print position holds text that is not made of whole lines.
            string raw = "0210|00|1|T|9|A|500|1234|1|DB|01012026|0|VI|01012026|101010|SHORT|0|0|0|";

            // On rejection voucher is set to an empty string, not left null.
            Assert.False(Utils.ExtractPrintField(raw, out string voucher));
            Assert.Equal("", voucher);
        }
    }
}
