using Newtonsoft.Json;
using System.Collections.Generic;

namespace ZalvoFen.Modelos.Responses
{
    /// <summary>
    /// Respuesta de la consulta de últimas ventas de un terminal
    /// </summary>
    public class KlapSalesResponse
    {
        [JsonProperty("list_payments")]
        public List<KlapSaleItem> ListPayments { get; set; }
    }
}
