/*
 * Checks a card terminal library end to end by running a terminal program on one end of a
 * PtyTerminal pseudo-terminal pair and talking to the other end. There are two paths. The MivaVio
 * classes connect with PuertosCOM, send with Sale, Refund and Close, and read with
 * ReadingData.RecibingData, which returns a (success, message, code) tuple. The
 * POSIntegrado.Instance singleton path uses a DataReceived handler on its serial port to read and
 * parse each frame into typed response objects. Every test opens the port first, sends a request,
 * and only then reads. The singleton's port is shared between tests, so tests that use it close it
 * before they end.
 */
using System.Collections.Generic;
using System.IO.Ports;
using System.Linq;
using System.Threading;
using Newtonsoft.Json.Linq;
using PosTbkCs.Tests;
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Responses;
using Xunit;

namespace MivaVio.Tests
{
    /// <summary>
    /// One class, so the tests share the terminal library's single connection one at a time.
    /// </summary>
    public class SoltarixTests
    {
        /// <summary>
        /// Name of the terminal program that PtyTerminal starts with mono on the device end of the
        /// pair.
        /// </summary>
        private const string Terminal = "SoltarixTerminal.exe";

        [Fact]
        public void SaleAndCloseThroughMivaVioReturnParsedReplies()
        {
            using (var terminal = new PtyTerminal(Terminal))
            {
                // Item1 of the connection result must be true before anything is sent, because
                // Sale, Close and ReadingData are used without a port argument.
                Assert.True(new PuertosCOM().ConecctionPort(terminal.HostPort).Item1);
                var reading = new ReadingData();

                Assert.True(new Sale().SendSale(2500, "T-1", false, 0, true, 7).Sent);
                var replies = new List<(bool, string, string)>();
                // Reads one reply per call until code "100" arrives, with a cap of ten reads so a
                // terminal that never sends "100" cannot keep the loop going forever.
                do replies.Add(reading.RecibingData()); while (replies.Last().Item3 != "100" && replies.Count < 10);

                // Checks the third element of each tuple, in the order received, so a missing,
                // extra or reordered intermediate reply fails here.
                Assert.Equal(new[] { "78", "79", "82", "100" }, replies.Select(r => r.Item3));
                Assert.Equal("Confirmar monto", replies[1].Item2);
                Assert.True(replies.Last().Item1);
                // The final message is JSON whose JsonSerialized property is itself a JSON string,
                // so it is parsed twice: once for the outer object and once for the sale inside
                // it.
                var sale = JObject.Parse((string)JObject.Parse(replies.Last().Item2)["JsonSerialized"]);
                Assert.Equal(2500, (long)sale["Amount"]);
                Assert.Equal("T-1", (string)sale["Ticket"]);

                // The same ReadingData created before the sale also reads the close reply.
                Assert.True(new Close().SendClose().Item1);
                Assert.Equal((true, "Aprobado", "103"), reading.RecibingData());
            }
        }

        [Fact]
        public void DeclinedRefundIsNotReportedAsApproved()
        {
            using (var terminal = new PtyTerminal(Terminal))
            {
                Assert.True(new PuertosCOM().ConecctionPort(terminal.HostPort).Item1);

                Assert.True(new Refund().SendRefund("999", false).Sent);

                // The refund is for a transaction that does not exist, so the reply's success flag
                // must be false even though the send succeeded.
                Assert.Equal((false, "No existe transaccion para anular", "102"), new ReadingData().RecibingData());
            }
        }

        [Fact]
        public void SaleAndCloseThroughTheCallsOfTheTerminalDialogReturnParsedReplies()
        {
            using (var terminal = new PtyTerminal(Terminal))
            {
                var replies = new List<object>();
                // Takes the singleton's port so the handler is attached before UsbConnect is
                // called.
                SerialPort port = POSIntegrado.Instance.SoltarixSerialPort();
                SerialDataReceivedEventHandler received = (sender, e) =>
                {
                    // Runs on the serial port's event thread; the lock keeps this Add from racing
                    // with WaitFor's scan on the test thread.
                    object reply = POSIntegrado.Instance.ProcessData(POSIntegrado.Instance.UsbReadData());
                    lock (replies) replies.Add(reply);
                };
                port.DataReceived += received;
                try
                {
                    POSIntegrado.Instance.UsbConnect(terminal.HostPort, 115200);
                    POSIntegrado.Instance.Sale(1200, "T-2", true, 0, true, 3, 60);
                    // WaitFor polls for up to about ten seconds (200 tries at 50 ms).
                    var sale = (SaleResponse)WaitFor(replies, r => r is SaleResponse);
                    Assert.Equal(1200, sale.Amount);
                    Assert.Equal("Aprobado", sale.ResponseMessage);
                    // Only requires that such an intermediate message was received at some point,
                    // not where it fell in the order.
                    Assert.Contains(replies, r => r is SaleIntermediateMessageResponse m && m.FunctionCode == 112 && m.MessageCode == 78);

                    POSIntegrado.Instance.Close(true, 60);
                    var close = (CloseResponse)WaitFor(replies, r => r is CloseResponse);
                    Assert.Equal(103, close.FunctionCode);
                    Assert.Equal("Aprobado", close.ResponseMessage);
                }
                finally
                {
                    // Detaching the handler and closing the port in finally keeps the singleton
                    // from carrying this handler or an open port into later tests, even when an
                    // assertion fails.
                    port.DataReceived -= received;
                    port.Close();
                }
            }
        }

        [Fact]
        public void SilentTerminalEndsInTheNoResponseTimeout()
        {
            // No program runs on the device end, so nothing ever answers.
            using (var terminal = new PtyTerminal(null))
            {
                Assert.True(new PuertosCOM().ConecctionPort(terminal.HostPort).Item1);
                Assert.True(new Sale().SendSale(100, "T-3", false, 0, false, 1).Sent);
                // The timer interval is cut to 1000 ms after the sale is sent, so the no-response
                // reply arrives within about a second.
                POSIntegrado.Instance.GetTimeoutForPosResponse().Interval = 1000;

                var reply = new ReadingData().RecibingData();

                Assert.False(reply.Item1);
                Assert.Contains(POSIntegrado.NoResponseMessage, reply.Item2);
                // This test opened the singleton's port through PuertosCOM, so it closes it here.
                POSIntegrado.Instance.SoltarixSerialPort().Close();
            }
        }

        /// <summary>
        /// Scans under the lock and sleeps outside it so the handler can add replies in between.
        /// After 200 tries it throws XunitException so the test fails with a message instead of
        /// hanging. A null entry is never returned, because FirstOrDefault's null is treated as
        /// "not found yet".
        /// </summary>
        private static object WaitFor(List<object> replies, System.Func<object, bool> match)
        {
            for (int i = 0; i < 200; i++)
            {
                lock (replies)
                {
                    var found = replies.FirstOrDefault(match);
                    if (found != null) return found;
                }
                Thread.Sleep(50);
            }
            throw new Xunit.Sdk.XunitException("No such reply arrived.");
        }
    }
}
