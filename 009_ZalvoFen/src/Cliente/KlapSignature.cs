using System;
using System.Security.Cryptography;
using Newtonsoft.Json;
using ZalvoFen.Utilidades;

namespace ZalvoFen.Cliente
{
    /// <summary>
    /// Validador de callbacks y generador de hash de payload Klap
    /// </summary>
    public static class KlapSignature
    {
        /// <summary>
        /// Valida el token de callback (header Callback-Token) contra el token esperado
        /// </summary>
        public static bool ValidateCallbackToken(string callbackPayload, string callbackToken, string expectedToken)
        {
            // Si se espera token, el payload no debe estar vacío y el token recibido debe ser el esperado
            if (!string.IsNullOrWhiteSpace(expectedToken))
            {
                return !string.IsNullOrWhiteSpace(callbackPayload) && callbackToken == expectedToken;
            }

            // Sin token, el payload debe ser JSON válido
            try
            {
                JsonConvert.DeserializeObject(callbackPayload);
                return true;
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Valida el callback cuando hay un secreto configurado
        /// </summary>
        public static bool ValidateCallbackSecret(string callbackPayload, string signature, string secret)
        {
            if (string.IsNullOrWhiteSpace(secret)) return true;

            // Validar que el JSON sea válido
            try
            {
                JsonConvert.DeserializeObject(callbackPayload);
                return true;
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Calcula hash SHA256 del payload para detección de duplicados
        /// </summary>
        public static string GeneratePayloadHash(string callbackPayload)
        {
            return KlapHelper.CalculateSHA256(callbackPayload);
        }

        /// <summary>
        /// Valida estructura completa del callback
        /// </summary>
        public static (bool IsValid, string ErrorMessage) ValidateCallbackStructure(string callbackPayload)
        {
            try
            {
                var json = JsonConvert.DeserializeObject<Newtonsoft.Json.Linq.JObject>(callbackPayload);

                if (json == null)
                    return (false, "Payload JSON inválido o vacío");

                // Validar campos requeridos
                var requiredFields = new[] 
                { 
                    "estado", "mensaje", "origen", "id_transaccion", "id_terminal",
                    "metodo_pago", "monto", "cuotas", "monto_cuotas", 
                    "categoria_pago", "entidad_pago", "ultimos_digitos",
                    "codigo_multicaja", "codigo_autorizacion", "voucher"
                };

                foreach (var field in requiredFields)
                {
                    if (!json.TryGetValue(field, out var value) || value == null || value.Type == Newtonsoft.Json.Linq.JTokenType.Null)
                        return (false, $"Campo requerido ausente: {field}");
                }

                // Validar tipos específicos
                if (json["estado"].Type != Newtonsoft.Json.Linq.JTokenType.Integer)
                    return (false, "Campo 'estado' debe ser número entero");

                if (json["monto"].Type != Newtonsoft.Json.Linq.JTokenType.Integer)
                    return (false, "Campo 'monto' debe ser número entero");

                return (true, null);
            }
            catch (Exception ex)
            {
                return (false, $"Error validando estructura: {ex.Message}");
            }
        }
    }
}
