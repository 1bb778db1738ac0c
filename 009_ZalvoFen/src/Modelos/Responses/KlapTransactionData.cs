/*
 * Holds one transaction from the trace response, filled by Json.NET through the JsonProperty
 * names. A missing numeric field deserializes as 0, which matches neither transaction type 1 nor 2
 * and, under the status rule above, reads as rejected since only 1 means approved.
 */
using Newtonsoft.Json;

namespace ZalvoFen.Modelos.Responses
{
    /// <summary>
    /// Transacción en la respuesta de trazabilidad. TransactionType: 1 = venta, 2 = anulación;
    /// Status: 1 = aprobada, otro valor = rechazada
    /// </summary>
    public class KlapTransactionData
    {
        [JsonProperty("id_transaction_request")]
        public long IdTransactionRequest { get; set; }

        [JsonProperty("id_transaction_medical_admin")]
        public string IdTransactionMedicalAdmin { get; set; }

        [JsonProperty("id_terminal")]
        public string IdTerminal { get; set; }

        [JsonProperty("amount")]
        public long Amount { get; set; }

        [JsonProperty("transaction_type")]
        public int TransactionType { get; set; }

        [JsonProperty("status")]
        public int Status { get; set; }

        [JsonProperty("message")]
        public string Message { get; set; }
    }
}
