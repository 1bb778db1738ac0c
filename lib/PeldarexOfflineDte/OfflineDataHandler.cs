using System;
using System.IO;
using Newtonsoft.Json;

namespace PeldarexOfflineDte
{
    /// <summary>Lee los archivos JSON de DTE offline.</summary>
    public static class OfflineDataHandler
    {
        /// <summary>
        /// Lee y convierte el archivo. error queda vacío; si la lectura o la conversión fallan,
        /// error tiene el mensaje y se devuelve null (también null para un archivo vacío).
        /// </summary>
        public static OfflineDataDto GetOfflineDataDto(Uri datosPath, out string error)
        {
            OfflineDataDto salida = null;
            error = "";

            try
            {
                var json = File.ReadAllText(datosPath.LocalPath);
                salida = JsonConvert.DeserializeObject<OfflineDataDto>(json);
            }
            catch (Exception ex)
            {
                error = ex.Message;
            }

            return salida;
        }
    }
}
