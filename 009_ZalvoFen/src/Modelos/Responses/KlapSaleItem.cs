/*
 * Maps one entry of the list_payments array through JsonProperty names; the wire field
 * installments lands in Cuotas and id_payment_method in PaymentMethod, so the C# names differ from
 * the JSON ones.
 */
using Newtonsoft.Json;

namespace ZalvoFen.Modelos.Responses
{
    /// <summary>
    /// Una venta en la respuesta de últimas ventas
    /// </summary>
    public class KlapSaleItem
    {
        [JsonProperty("id_transaction_medical_admin")]
        public string IdTransactionMedicalAdmin { get; set; }

        [JsonProperty("id_terminal")]
        public string IdTerminal { get; set; }

        [JsonProperty("id_payment_method")]
        public int PaymentMethod { get; set; }

        [JsonProperty("amount")]
        public long Amount { get; set; }

        [JsonProperty("installments")]
        public int Cuotas { get; set; }

        [JsonProperty("created_at")]
        public string CreatedAt { get; set; }
    }
}
