/*
 * Typed form of a Klap callback body, with each property bound to its snake_case JSON key.
 * KlapCallbackHandler deserializes incoming bodies into it, writes its fields to
 * Transaction_Callback, and rebuilds it from a stored row. Numeric fields are non-nullable, so a
 * key missing from the JSON leaves 0 rather than causing an error, which is why the handler checks
 * required keys on the raw JSON first.
 */
using Newtonsoft.Json;
using System;

namespace ZalvoFen.Modelos
{
    /// <summary>
    /// Modelo de datos del callback (respuesta de Klap a nuestro servidor)
    /// </summary>
    public class KlapCallbackPayload
    {
        /// <summary>
        /// IsSuccessful treats only the value 1 as approved; every other estado counts as not
        /// approved.
        /// </summary>
        [JsonProperty("estado")]
        public int Estado { get; set; }

        [JsonProperty("mensaje")]
        public string Mensaje { get; set; }

        [JsonProperty("origen")]
        public int Origen { get; set; }

        [JsonProperty("id_transaccion")]
        public string IdTransaccion { get; set; }

        [JsonProperty("id_operador")]
        public string IdOperador { get; set; }

        [JsonProperty("id_terminal")]
        public string IdTerminal { get; set; }

        [JsonProperty("metodo_pago")]
        public int MetodoPago { get; set; }

        /// <summary>
        /// This is a long, and the structure check requires a JSON integer, so fractional amounts
        /// never reach it from a callback.
        /// </summary>
        [JsonProperty("monto")]
        public long Monto { get; set; }

        [JsonProperty("cuotas")]
        public int Cuotas { get; set; }

        [JsonProperty("monto_cuotas")]
        public int MontoCuotas { get; set; }

        [JsonProperty("categoria_pago")]
        public int CategoriaPago { get; set; }

        [JsonProperty("entidad_pago")]
        public int EntidadPago { get; set; }

        [JsonProperty("ultimos_digitos")]
        public string UltimosDigitos { get; set; }

        [JsonProperty("codigo_multicaja")]
        public string CodigoMulticaja { get; set; }

        [JsonProperty("codigo_autorizacion")]
        public string CodigoAutorizacion { get; set; }

        [JsonProperty("voucher")]
        public string Voucher { get; set; }

        [JsonProperty("payload_json")]
        public string PayloadJson { get; set; }

        [JsonProperty("hash_payload")]
        public string HashPayload { get; set; }

        /// <summary>
        /// Non-nullable, so it holds DateTime.MinValue when the key is absent; the handler stores
        /// the server time instead of this value.
        /// </summary>
        [JsonProperty("fecha_callback")]
        public DateTime FechaCallback { get; set; }

        [JsonProperty("fecha_procesado")]
        public DateTime? FechaProcesado { get; set; }

        [JsonProperty("procesado")]
        public int Procesado { get; set; }

        [JsonProperty("ip_origen")]
        public string IpOrigen { get; set; }

        [JsonProperty("user_agent")]
        public string UserAgent { get; set; }

        [JsonProperty("request_id")]
        public string RequestId { get; set; }

        [JsonProperty("nota")]
        public string Nota { get; set; }

        /// <summary>
        /// This key is not among those the structure check requires, so a body without it
        /// deserializes to 0 and is stored as 0.
        /// </summary>
        [JsonProperty("transaction_type")]
        public int TransactionType { get; set; }

        /// <summary>
        /// Estado 1 es aprobada
        /// </summary>
        [JsonIgnore]
        public bool IsSuccessful => Estado == 1;
    }
}
