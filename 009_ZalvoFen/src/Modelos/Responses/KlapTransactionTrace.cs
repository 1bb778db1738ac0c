/*
 * Wraps a transaction trace response: the transaction itself, its list of past statuses and extra
 * data. Any key missing from the JSON leaves its property null.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace ZalvoFen.Modelos.Responses
{
    /// <summary>
    /// Respuesta de trazabilidad de una transacción
    /// </summary>
    public class KlapTransactionTrace
    {
        [JsonProperty("transaction")]
        public KlapTransactionData Transaction { get; set; }

        [JsonProperty("historic_status")]
        public List<KlapTransactionStatus> HistoricStatus { get; set; }

        [JsonProperty("extra_data")]
        public KlapTransactionExtraData ExtraData { get; set; }
    }
}
