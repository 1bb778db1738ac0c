/*
 * Receives a Klap callback body, checks it, stores it once in the Transaction_Callback table, and
 * reads the latest stored callback for a transaction back. ProcessCallback runs a fixed chain: it
 * rejects an empty body, checks the Callback-Token header against the configured secret, checks
 * required fields and types through KlapSignature, deserializes into KlapCallbackPayload, hashes
 * the raw body, skips bodies whose hash is already stored, and then inserts. Each check fails fast
 * with a CallbackProcessResult built from a message string, while a stored or duplicate callback
 * yields one built from the payload. Each database helper opens its own connection from KlapConfig
 * on every call, so the duplicate check and the insert are separate round trips.
 */
using System;
using System.Data.SqlClient;
using Newtonsoft.Json;
using ZalvoFen.Configuracion;
using ZalvoFen.Modelos;
using ZalvoFen.Modelos.Responses;
using ZalvoFen.Utilidades;

namespace ZalvoFen.Cliente
{
    /// <summary>
    /// Manejador de callbacks (webhooks) de transacciones Klap
    /// </summary>
    public static class KlapCallbackHandler
    {
        /// <summary>
        /// Procesa un callback de Klap con validación de token y estructura
        /// </summary>
        public static CallbackProcessResult ProcessCallback(
            string jsonPayload,
            string callbackToken = null,
            string requestId = null,
            string clientIp = null)
        {
            // The outer catch turns anything thrown by the steps below into an "Error inesperado"
            // result, so callers receive a result object instead of an exception.
            try
            {
                // Null, empty and whitespace-only bodies stop here, before any logging, token
                // check or database access.
                if (string.IsNullOrWhiteSpace(jsonPayload))
                    return new CallbackProcessResult("Payload vacío");

                KlapLogger.LogInfo($"Procesando callback [RequestId={requestId}]");

                // 1. Validar token (header Callback-Token) contra KlapConfig.CallbackSecret
                if (!KlapSignature.ValidateCallbackToken(jsonPayload, callbackToken, KlapConfig.Instance.CallbackSecret))
                {
                    // When CallbackSecret is set, the header must equal it exactly (an ordinal,
                    // case-sensitive comparison), and a missing header fails. When the secret is
                    // blank, the header is not consulted and any body that parses as JSON passes.
                    KlapLogger.LogWarning($"Validación de token fallida [RequestId={requestId}]");
                    return new CallbackProcessResult("Validación de token fallida");
                }

                // 2. Validar estructura del payload
                var (isValid, errorMsg) = KlapSignature.ValidateCallbackStructure(jsonPayload);
                // Structure is checked before deserializing because the typed model fills missing
                // numbers with 0 without failing. Here all fifteen listed fields must be present
                // and non-null, and estado and monto must be JSON integers, so a body with
                // "monto": 10.5 fails.
                if (!isValid)
                {
                    KlapLogger.LogError($"Estructura de callback inválida: {errorMsg} [RequestId={requestId}]");
                    // errorMsg names the first missing field in list order; for example, a body
                    // lacking both mensaje and voucher reports mensaje.
                    return new CallbackProcessResult(errorMsg);
                }

                // 3. Deserializar payload
                KlapCallbackPayload callbackPayload;
                // A body can pass the structure check and still fail here, for instance when
                // cuotas holds a non-numeric string. Such errors return a result without touching
                // the database.
                try
                {
                    callbackPayload = JsonConvert.DeserializeObject<KlapCallbackPayload>(jsonPayload);
                }
                catch (Exception ex)
                {
                    KlapLogger.LogError($"Error deserializando callback: {ex.Message}");
                    return new CallbackProcessResult($"Error deserializando: {ex.Message}");
                }

                // 4. Generar hash del payload para detectar duplicados
                string payloadHash = KlapSignature.GeneratePayloadHash(jsonPayload);
                // The hash is computed from the exact body text, so duplicate detection matches a
                // resend of identical text, not equal field values serialized differently.
                KlapLogger.LogDebug($"Hash de payload: {payloadHash}");

                // ← VERIFICAR SI CALLBACK YA FUE PROCESADO (duplicado)
                if (IsCallbackDuplicate(payloadHash))
                {
                    // A repeated body returns the parsed payload as a success without a second
                    // insert, so a resend gets the same outcome as the first delivery.
                    KlapLogger.LogWarning($"Callback duplicado detectado: {callbackPayload.IdTransaccion}");
                    return new CallbackProcessResult(callbackPayload);
                }

                // ← GUARDAR CALLBACK EN BD
                bool savedSuccessfully = SaveCallbackToDB(
                    callbackPayload,
                    jsonPayload,
                    payloadHash,
                    clientIp,
                    requestId);

                // A false here covers both an exception during the insert and a zero row count.
                if (!savedSuccessfully)
                {
                    KlapLogger.LogError($"Error guardando callback en BD: {callbackPayload.IdTransaccion}");
                    return new CallbackProcessResult("Error guardando en base de datos");
                }

                KlapLogger.LogInfo($"Callback procesado exitosamente: {callbackPayload.IdTransaccion}, Estado={callbackPayload.Estado}");
                return new CallbackProcessResult(callbackPayload);
            }
            catch (Exception ex)
            {
                KlapLogger.LogError($"Error procesando callback [RequestId={requestId}]", ex);
                return new CallbackProcessResult($"Error inesperado: {ex.Message}");
            }
        }

        /// <summary>
        /// Verifica si el callback ya fue procesado (duplicado)
        /// </summary>
        private static bool IsCallbackDuplicate(string payloadHash)
        {
            // Counts stored rows with the same hash; a count of one or more means the body was
            // already stored.
            try
            {
                using (var connection = new SqlConnection(KlapConfig.Instance.ConnectionString))
                {
                    connection.Open();

                    string query = "SELECT COUNT(*) FROM Transaction_Callback WHERE hash_payload = @hash";

                    using (var command = new SqlCommand(query, connection))
                    {
                        command.Parameters.AddWithValue("@hash", payloadHash);
                        // COUNT(*) comes back from SQL Server as a boxed int, which is why the
                        // direct cast holds.
                        int count = (int)command.ExecuteScalar();
                        return count > 0;
                    }
                }
            }
            catch (Exception ex)
            {
                KlapLogger.LogError("Error verificando duplicado", ex);
                // Any database error reports not-duplicate, so ProcessCallback goes on to the
                // insert, and the insert then decides the outcome.
                return false;
            }
        }

        /// <summary>
        /// Guarda el callback de Klap en la base de datos
        /// </summary>
        private static bool SaveCallbackToDB(
            KlapCallbackPayload payload,
            string payloadJson,
            string hashPayload,
            string ipOrigen,
            string requestId)
        {
            try
            {
                using (var connection = new SqlConnection(KlapConfig.Instance.ConnectionString))
                {
                    connection.Open();

                    // fecha_callback is set by the server with GETUTCDATE(), not taken from the
                    // payload. GetCallbackByTransactionId relies on this column to pick the newest
                    // row.
                    string query = @"
INSERT INTO [dbo].[Transaction_Callback] (
    [id_transaccion], [id_operador], [id_terminal],
    [monto], [metodo_pago], [cuotas], [monto_cuotas],
    [categoria_pago], [entidad_pago], [ultimos_digitos],
    [codigo_multicaja], [codigo_autorizacion], [estado], [mensaje],
    [voucher], [payload_json], [hash_payload],
    [ip_origen], [request_id], [fecha_callback], [origen], [transaction_type]
)
VALUES (
    @id_transaccion, @id_operador, @id_terminal,
    @monto, @metodo_pago, @cuotas, @monto_cuotas,
    @categoria_pago, @entidad_pago, @ultimos_digitos,
    @codigo_multicaja, @codigo_autorizacion, @estado, @mensaje,
    @voucher, @payload_json, @hash_payload,
    @ip_origen, @request_id, GETUTCDATE(), @origen, @transaction_type
)";

                    using (var command = new SqlCommand(query, connection))
                    {
                        // ← MAPEO COMPLETO: Propiedades reales del KlapCallbackPayload
                        command.Parameters.AddWithValue("@id_transaccion", (object)payload.IdTransaccion ?? System.DBNull.Value);
                        command.Parameters.AddWithValue("@id_operador", "");  // Campo requerido pero vacío en callback
                        // Nullable strings map null to DBNull.Value because a parameter whose
                        // value is null is not sent, and the command then fails for a missing
                        // parameter. The int and long properties can never be null and are passed
                        // as they are.
                        command.Parameters.AddWithValue("@id_terminal", (object)payload.IdTerminal ?? System.DBNull.Value);
                        command.Parameters.AddWithValue("@monto", payload.Monto);
                        command.Parameters.AddWithValue("@metodo_pago", payload.MetodoPago);
                        command.Parameters.AddWithValue("@cuotas", payload.Cuotas);
                        command.Parameters.AddWithValue("@monto_cuotas", payload.MontoCuotas);
                        command.Parameters.AddWithValue("@categoria_pago", payload.CategoriaPago);
                        command.Parameters.AddWithValue("@entidad_pago", payload.EntidadPago);
                        command.Parameters.AddWithValue("@ultimos_digitos", (object)payload.UltimosDigitos ?? System.DBNull.Value);
                        command.Parameters.AddWithValue("@codigo_multicaja", (object)payload.CodigoMulticaja ?? System.DBNull.Value);
                        command.Parameters.AddWithValue("@codigo_autorizacion", (object)payload.CodigoAutorizacion ?? System.DBNull.Value);
                        command.Parameters.AddWithValue("@estado", payload.Estado);
                        command.Parameters.AddWithValue("@mensaje", (object)payload.Mensaje ?? System.DBNull.Value);
                        command.Parameters.AddWithValue("@voucher", (object)payload.Voucher ?? System.DBNull.Value);
                        // The raw body and its hash are stored together so that later calls to
                        // IsCallbackDuplicate find this row.
                        command.Parameters.AddWithValue("@payload_json", payloadJson);
                        command.Parameters.AddWithValue("@hash_payload", hashPayload);
                        // The IP and request id come from the caller and are optional; when either
                        // is omitted, its column is stored as NULL.
                        command.Parameters.AddWithValue("@ip_origen", (object)ipOrigen ?? System.DBNull.Value);
                        command.Parameters.AddWithValue("@request_id", (object)requestId ?? System.DBNull.Value);
                        command.Parameters.AddWithValue("@origen", payload.Origen);
                        command.Parameters.AddWithValue("@transaction_type", payload.TransactionType);

                        int rowsAffected = command.ExecuteNonQuery();
                        // A single-row INSERT reports 1 on success.
                        return rowsAffected > 0;
                    }
                }
            }
            catch (Exception ex)
            {
                // Failures such as a constraint violation or a timeout are logged and returned as
                // false rather than thrown.
                KlapLogger.LogError("Error guardando callback en BD", ex);
                return false;
            }
        }

        /// <summary>
        /// Obtiene un callback de Klap desde la BD
        /// </summary>
        public static KlapCallbackPayload GetCallbackByTransactionId(string idTransaccion)
        {
            // Returns the newest stored callback for the id, or null when no row exists or the
            // read fails; the caller cannot tell these two cases apart.
            try
            {
                using (var connection = new SqlConnection(KlapConfig.Instance.ConnectionString))
                {
                    connection.Open();

                    // TOP 1 with ORDER BY fecha_callback DESC picks the latest row when different
                    // bodies for the same transaction were stored, since duplicates are filtered
                    // by hash, not by id.
                    string query = @"
SELECT TOP 1
    [estado], [mensaje], [origen], [id_transaccion], [id_terminal],
    [metodo_pago], [monto], [cuotas], [monto_cuotas], [categoria_pago],
    [entidad_pago], [ultimos_digitos], [codigo_multicaja], [codigo_autorizacion], [voucher]
FROM [dbo].[Transaction_Callback]
WHERE [id_transaccion] = @id_transaccion
ORDER BY [fecha_callback] DESC";

                    using (var command = new SqlCommand(query, connection))
                    {
                        // A null id leaves the parameter unsent, so the command throws and the
                        // method returns null.
                        command.Parameters.AddWithValue("@id_transaccion", idTransaccion);

                        using (var reader = command.ExecuteReader())
                        {
                            if (reader.Read())
                            {
                                // The direct casts require estado, origen and the other numeric
                                // columns to be non-NULL and of matching SQL types (int, and
                                // bigint for monto). Otherwise an InvalidCastException lands in
                                // the catch and null is returned. NULL string columns come back as
                                // empty strings, because the reader yields DBNull, whose ToString
                                // is empty. Columns that are not selected, such as
                                // transaction_type and payload_json, stay at their defaults.
                                return new KlapCallbackPayload
                                {
                                    Estado = (int)reader["estado"],
                                    Mensaje = reader["mensaje"]?.ToString(),
                                    Origen = (int)reader["origen"],
                                    IdTransaccion = reader["id_transaccion"]?.ToString(),
                                    IdTerminal = reader["id_terminal"]?.ToString(),
                                    MetodoPago = (int)reader["metodo_pago"],
                                    Monto = (long)reader["monto"],
                                    Cuotas = (int)reader["cuotas"],
                                    MontoCuotas = (int)reader["monto_cuotas"],
                                    CategoriaPago = (int)reader["categoria_pago"],
                                    EntidadPago = (int)reader["entidad_pago"],
                                    UltimosDigitos = reader["ultimos_digitos"]?.ToString(),
                                    CodigoMulticaja = reader["codigo_multicaja"]?.ToString(),
                                    CodigoAutorizacion = reader["codigo_autorizacion"]?.ToString(),
                                    Voucher = reader["voucher"]?.ToString()
                                };
                            }
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                KlapLogger.LogError($"Error obteniendo callback: {idTransaccion}", ex);
            }

            return null;
        }
    }
}
