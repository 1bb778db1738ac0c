using Newtonsoft.Json;

namespace ZalvoFen.Modelos.Responses
{
    /// <summary>
    /// Un estado del historial de una transacción
    /// </summary>
    public class KlapTransactionStatus
    {
        [JsonProperty("status")]
        public int Status { get; set; }

        [JsonProperty("message")]
        public string Message { get; set; }

        [JsonProperty("created_at")]
        public string CreatedAt { get; set; }
    }
}
