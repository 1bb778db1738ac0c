/*
 * Deserialized by Json.NET from snake_case keys; any code absent from the JSON stays null, since
 * all three fields are strings.
 */
using Newtonsoft.Json;

namespace ZalvoFen.Modelos.Responses
{
    /// <summary>
    /// Códigos de la transacción aprobada
    /// </summary>
    public class KlapTransactionExtraData
    {
        [JsonProperty("code_mc")]
        public string CodeMc { get; set; }

        [JsonProperty("code_authorization")]
        public string CodeAuthorization { get; set; }

        [JsonProperty("last_digits")]
        public string LastDigits { get; set; }
    }
}
