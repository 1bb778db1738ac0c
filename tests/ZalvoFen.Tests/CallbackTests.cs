/*
 * Feeds Klap callback JSON through KlapCallbackHandler.ProcessCallback and checks what is stored,
 * both through GetCallbackByTransactionId and by counting rows directly in Transaction_Callback.
 * xUnit builds a new instance for each test, so the constructor writes the fixture's connection
 * string into the shared KlapConfig singleton before every test. The token test also sets
 * CallbackSecret on that singleton and clears it afterwards. Each test uses its own
 * id_transaccion, so rows left by other tests don't change its counts.
 */
using System.Data.SqlClient;
using Newtonsoft.Json.Linq;
using Xunit;
using ZalvoFen.Cliente;
using ZalvoFen.Configuracion;

namespace ZalvoFen.Tests
{
    /// <summary>
    /// Klap callbacks through KlapCallbackHandler into Transaction_Callback on the SQL Server stand-in.
    /// </summary>
    public class CallbackTests : IClassFixture<SqlStandIn>
    {
        private readonly SqlStandIn sql;

        public CallbackTests(SqlStandIn sql)
        {
            this.sql = sql;
            KlapConfig.Instance.ConnectionString = sql.ConnectionString;
        }

        /// <summary>
        /// Builds a callback body with all fields filled and typed as numbers or strings. The
        /// malformed test removes voucher, which the handler reports as required, or turns estado
        /// into a string.
        /// </summary>
        private static JObject Callback(string id) => new JObject
        {
            ["estado"] = 1, ["mensaje"] = "Aprobada", ["origen"] = 7, ["id_transaccion"] = id,
            ["id_terminal"] = "T01", ["metodo_pago"] = 1, ["monto"] = 15990L, ["cuotas"] = 3,
            ["monto_cuotas"] = 5330, ["categoria_pago"] = 4, ["entidad_pago"] = 31,
            ["ultimos_digitos"] = "4242", ["codigo_multicaja"] = "MC0001", ["codigo_autorizacion"] = "123456",
            ["voucher"] = "VOUCHER", ["transaction_type"] = 1
        };

        /// <summary>
        /// Counts rows with plain SQL, outside the handler, so a rejected callback can be shown to
        /// leave no row behind. The id goes in as a parameter.
        /// </summary>
        private int Rows(string id)
        {
            using (var con = new SqlConnection(sql.ConnectionString))
            using (var cmd = new SqlCommand("SELECT COUNT(*) FROM Transaction_Callback WHERE id_transaccion = @id", con))
            {
                con.Open();
                cmd.Parameters.AddWithValue("@id", id);
                return (int)cmd.ExecuteScalar();
            }
        }

        [Fact]
        public void ValidCallbackIsStoredAndReadBack()
        {
            // The second argument is the token, passed as null here because no CallbackSecret is
            // set.
            var result = KlapCallbackHandler.ProcessCallback(Callback("7-T01-001").ToString(), null, "req-1", "10.0.0.5");

            Assert.True(result.Success, result.ErrorMessage);
            var stored = KlapCallbackHandler.GetCallbackByTransactionId("7-T01-001");
            Assert.NotNull(stored);
            Assert.Equal(7, stored.Origen);
            Assert.Equal(15990L, stored.Monto);
            Assert.Equal(3, stored.Cuotas);
            Assert.Equal("MC0001", stored.CodigoMulticaja);
            Assert.Equal("123456", stored.CodigoAutorizacion);
            Assert.True(stored.IsSuccessful);
        }

        [Fact]
        public void DuplicateCallbackIsAcceptedButStoredOnce()
        {
            string json = Callback("7-T01-002").ToString();

            Assert.True(KlapCallbackHandler.ProcessCallback(json).Success);
            Assert.True(KlapCallbackHandler.ProcessCallback(json).Success);

            // Both calls report success, yet only one row exists, so a repeated id_transaccion is
            // acknowledged without a second insert.
            Assert.Equal(1, Rows("7-T01-002"));
        }

        [Fact]
        public void CallbackWithAnotherTokenIsRejectedWhenATokenIsConfigured()
        {
            KlapConfig.Instance.CallbackSecret = "token-comercio";
            try
            {
                var otro = KlapCallbackHandler.ProcessCallback(Callback("7-T01-004").ToString(), "token-anterior");
                var mismo = KlapCallbackHandler.ProcessCallback(Callback("7-T01-005").ToString(), "token-comercio");

                Assert.False(otro.Success);
                Assert.Equal(0, Rows("7-T01-004"));
                Assert.True(mismo.Success, mismo.ErrorMessage);
                Assert.Equal(1, Rows("7-T01-005"));
            }
            finally
            {
                // Resetting in finally keeps the secret from reaching other tests through the
                // shared singleton, even when an assertion fails.
                KlapConfig.Instance.CallbackSecret = null;
            }
        }

        [Fact]
        public void MalformedCallbacksAreRejectedAndNotStored()
        {
            var missing = Callback("7-T01-003");
            missing.Remove("voucher");
            var textEstado = Callback("7-T01-003");
            textEstado["estado"] = "1";

            var noField = KlapCallbackHandler.ProcessCallback(missing.ToString());
            var badType = KlapCallbackHandler.ProcessCallback(textEstado.ToString());
            // Unquoted keys and a cut-off object make this text unparsable as JSON.
            var notJson = KlapCallbackHandler.ProcessCallback("{ estado: ");

            Assert.False(noField.Success);
            Assert.Equal("Campo requerido ausente: voucher", noField.ErrorMessage);
            Assert.False(badType.Success);
            Assert.Contains("estado", badType.ErrorMessage);
            Assert.False(notJson.Success);
            Assert.Equal(0, Rows("7-T01-003"));
            Assert.Null(KlapCallbackHandler.GetCallbackByTransactionId("7-T01-003"));
        }
    }
}
