/*
 * Wraps the Klap HTTP API: each public method turns its arguments into a JSON body or a query path
 * and hands it to the private SendAsync. SendAsync adds the Token header from KlapConfig, sends
 * over one HttpClient shared by every instance, and folds the outcome into an OperationResult.
 * Callers check Success first: on true, Response holds the deserialized body, or the raw text when
 * T is string. On false, ErrorMessage holds the HTTP status and server message, or the exception
 * message.
 */
using System;
using System.Net.Http;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using ZalvoFen.Configuracion;
using ZalvoFen.Modelos.Responses;
using ZalvoFen.Utilidades;

namespace ZalvoFen.Cliente
{
    /// <summary>
    /// Cliente HTTP del API Klap (KlapConfig.BaseUrl, header Token)
    /// </summary>
    public class KlapClient
    {
        /// <summary>
        /// Static so every KlapClient reuses one connection pool; because of that, per-config
        /// values such as the token are set on each request, never on DefaultRequestHeaders.
        /// </summary>
        private static readonly HttpClient _http = new HttpClient();
        private readonly KlapConfig _config;

        public KlapClient(KlapConfig config)
        {
            _config = config;
        }

        /// <summary>
        /// Pago (transaction_type 1) por el monto en el terminal
        /// </summary>
        public Task<OperationResult<KlapPaymentResponse>> CreatePaymentAsync(int origin, string idTransactionMedicalAdmin, long amount,
            string idTerminal, string supplierKey, int idPaymentMethod, int installments)
        {
            var body = new JObject
            {
                ["id_origin"] = origin,
                ["id_transaction_medical_admin"] = idTransactionMedicalAdmin,
                ["amount"] = amount,
                ["id_terminal"] = idTerminal,
                ["supplier_key"] = supplierKey,
                ["id_payment_method"] = idPaymentMethod,
                ["installments"] = installments,
                ["callback_url"] = _config.CallbackEndpoint
            };
            // CancellationToken.None means this request ends only by completing, failing, or
            // hitting the HttpClient timeout, which surfaces as a TaskCanceledException and
            // becomes a failed result.
            return SendAsync<KlapPaymentResponse>(HttpMethod.Post, "/payments", body, CancellationToken.None);
        }

        /// <summary>
        /// Anulación (transaction_type 2) de un pago, identificado por sus códigos Multicaja y de autorización
        /// </summary>
        public Task<OperationResult<KlapAnnulmentResponse>> CreateAnnulmentAsync(int origin, string idTransactionMedicalAdmin, long amount,
            string idTerminal, string supplierKey, string codeMc, string codeAuthorization)
        {
            var body = new JObject
            {
                ["id_origin"] = origin,
                ["id_transaction_medical_admin"] = idTransactionMedicalAdmin,
                ["amount"] = amount,
                ["id_terminal"] = idTerminal,
                ["supplier_key"] = supplierKey,
                ["code_mc"] = codeMc,
                ["code_authorization"] = codeAuthorization,
                ["callback_url"] = _config.CallbackEndpoint
            };
            return SendAsync<KlapAnnulmentResponse>(HttpMethod.Post, "/annulments", body, CancellationToken.None);
        }

        /// <summary>
        /// Trazabilidad (última operación e historial de estados) de una transacción
        /// </summary>
        public Task<OperationResult<KlapTransactionTrace>> GetTransactionTraceAsync(string idTransactionMedicalAdmin)
        {
            // The id is escaped as one path segment, so characters such as '/' or '?' cannot alter
            // the route; the ?? "" keeps EscapeDataString from throwing on null.
            return SendAsync<KlapTransactionTrace>(HttpMethod.Get,
                "/transactions/" + Uri.EscapeDataString(idTransactionMedicalAdmin ?? "") + "/trace", null, CancellationToken.None);
        }

        /// <summary>
        /// Últimas ventas del terminal
        /// </summary>
        public Task<OperationResult<KlapSalesResponse>> GetLastSalesAsync(int origin, string idTerminal, string supplierKey)
        {
            // Terminal and supplier key are escaped as query values, e.g. a key "a&b" becomes
            // "a%26b" so it cannot start a new parameter; origin is an int and needs no escaping.
            string query = $"/sales?id_origin={origin}&id_terminal={Uri.EscapeDataString(idTerminal ?? "")}" +
                           $"&supplier_key={Uri.EscapeDataString(supplierKey ?? "")}";
            return SendAsync<KlapSalesResponse>(HttpMethod.Get, query, null, CancellationToken.None);
        }

        /// <summary>
        /// Envía a imprimir en el terminal el voucher de una transacción
        /// </summary>
        public Task<OperationResult<string>> PrintVouchersAsync(int origin, string idTransactionMedicalAdmin, string idTerminal,
            string supplierKey, int idVoucherType, int copies, CancellationToken cancellationToken)
        {
            var body = new JObject
            {
                ["id_origin"] = origin,
                ["id_transaction_medical_admin"] = idTransactionMedicalAdmin,
                ["id_terminal"] = idTerminal,
                ["supplier_key"] = supplierKey,
                ["id_voucher_type"] = idVoucherType,
                ["copies"] = copies
            };
            // T is string here, so SendAsync returns the raw response text without JSON parsing.
            return SendAsync<string>(HttpMethod.Post, "/vouchers/print", body, cancellationToken);
        }

        private async Task<OperationResult<T>> SendAsync<T>(HttpMethod method, string path, JObject body, CancellationToken cancellationToken)
        {
            // TrimEnd plus each path's leading slash avoids a double slash: a BaseUrl of
            // "host/v1/" with "/payments" gives "host/v1/payments".
            string url = _config.BaseUrl.TrimEnd('/') + path;
            try
            {
                using (var request = new HttpRequestMessage(method, url))
                {
                    request.Headers.Add("Token", _config.Token ?? "");
                    if (body != null)
                        request.Content = new StringContent(body.ToString(Formatting.None), Encoding.UTF8, "application/json");

                    KlapLogger.LogDebug($"{method} {url}");
                    using (var response = await _http.SendAsync(request, cancellationToken).ConfigureAwait(false))
                    {
                        // The body is read before the status check so that error responses can
                        // still supply their message.
                        string content = await response.Content.ReadAsStringAsync().ConfigureAwait(false);
                        if (!response.IsSuccessStatusCode)
                        {
                            // Prefers the API's JSON "message" field, e.g. a 400 with
                            // {"message":"x"} yields ErrorMessage "HTTP 400: x"; a non-JSON body
                            // falls back to the reason phrase.
                            string message = TryGetMessage(content) ?? response.ReasonPhrase;
                            KlapLogger.LogWarning($"{method} {url} -> {(int)response.StatusCode} {message}");
                            return new OperationResult<T> { Success = false, ErrorMessage = $"HTTP {(int)response.StatusCode}: {message}" };
                        }

                        // The cast through object is needed because string cannot convert to a
                        // type parameter directly; other types go through Json.NET, whose errors
                        // the catch below turns into failures.
                        T value = typeof(T) == typeof(string) ? (T)(object)content : JsonConvert.DeserializeObject<T>(content);
                        return new OperationResult<T> { Success = true, Response = value };
                    }
                }
            }
            catch (Exception ex) when (ex is HttpRequestException || ex is TaskCanceledException || ex is JsonException)
            {
                // Only network errors, timeouts or cancellations, and JSON errors become failed
                // results; any other exception propagates to the caller.
                KlapLogger.LogError($"{method} {url}", ex);
                return new OperationResult<T> { Success = false, ErrorMessage = ex.Message };
            }
        }

        private static string TryGetMessage(string content)
        {
            try
            {
                // Gives null when the body is empty, is not a JSON object, or lacks "message"; the
                // ?. covers the missing property.
                return JObject.Parse(content)["message"]?.ToString();
            }
            catch (JsonException)
            {
                return null;
            }
        }
    }
}
