/*
 * Checks that KlapClient returns an HTTP 404 and an unreachable server as failed results with
 * error messages. An exception would fail the test.
 */
using System.Threading.Tasks;
using Xunit;
using ZalvoFen.Cliente;
using ZalvoFen.Configuracion;

namespace ZalvoFen.Tests
{
    /// <summary>
    /// KlapClient's error paths against the Klap API stand-in (its answers are tested through 019's dialog).
    /// </summary>
    public class KlapClientTests : IClassFixture<KlapApiStandIn>
    {
        private readonly KlapClient client;

        public KlapClientTests(KlapApiStandIn api)
        {
            KlapConfig.Instance.BaseUrl = api.BaseUrl;
            KlapConfig.Instance.Token = "token";
            // The client holds the shared KlapConfig instance, and the test below changes BaseUrl
            // on that instance between calls.
            client = new KlapClient(KlapConfig.Instance);
        }

        [Fact]
        public async Task FailuresComeBackAsErrorMessages()
        {
            var desconocida = await client.PrintVouchersAsync(3, "3-T05-no-existe", "T05", "key", 6, 1, default);
            string api = KlapConfig.Instance.BaseUrl;
            // Nothing is expected to listen on port 1 of the loopback address, so the request
            // fails to connect and Response stays null.
            KlapConfig.Instance.BaseUrl = "http://127.0.0.1:1";
            var sinServidor = await client.GetLastSalesAsync(3, "T05", "key");
            // BaseUrl is put back so later tests using the shared config reach the API again.
            KlapConfig.Instance.BaseUrl = api;

            Assert.False(desconocida.Success);
            Assert.Contains("404", desconocida.ErrorMessage);
            Assert.Contains("no encontrada", desconocida.ErrorMessage);
            Assert.False(sinServidor.Success);
            Assert.Null(sinServidor.Response);
            Assert.False(string.IsNullOrEmpty(sinServidor.ErrorMessage));
        }
    }
}
