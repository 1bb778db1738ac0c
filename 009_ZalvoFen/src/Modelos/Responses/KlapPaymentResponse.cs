/*
 * Deserialization target for the response to a payment request, binding each snake_case JSON key
 * to a property; its fields match KlapAnnulmentResponse one for one.
 */
using Newtonsoft.Json;

namespace ZalvoFen.Modelos.Responses
{
    /// <summary>
    /// Respuesta de una operación de pago
    /// </summary>
    public class KlapPaymentResponse
    {
        [JsonProperty("id_origin")]
        public int IdOrigin { get; set; }

        [JsonProperty("id_transaction_request")]
        public long IdTransactionRequest { get; set; }

        [JsonProperty("id_transaction_medical_admin")]
        public string IdTransactionMedicalAdmin { get; set; }

        [JsonProperty("id_payment_method")]
        public int IdPaymentMethod { get; set; }

        [JsonProperty("amount")]
        public long Amount { get; set; }

        [JsonProperty("id_terminal")]
        public string IdTerminal { get; set; }

        /// <summary>
        /// Kept as the raw JSON string, so any date format passes through unparsed.
        /// </summary>
        [JsonProperty("created_at")]
        public string CreatedAt { get; set; }
    }
}
