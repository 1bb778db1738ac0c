using System;
using EncDec;

namespace PeldarexUtilesCSharp.Encrypt
{
    /// <summary>
    /// Descifra los textos cifrados de los archivos offline (RUT y cadena de conexión). Es el mismo
    /// cifrado de EncDec.Clase_EncDec (AES-256, base64), con la clave de la variable de entorno
    /// DTE_OFFLINE_CLAVE.
    /// </summary>
    public static class Encrypter
    {
        public const string VariableClave = "DTE_OFFLINE_CLAVE";

        public static string Descifrar(string textoCifrado)
        {
            var clave = Environment.GetEnvironmentVariable(VariableClave);
            if (string.IsNullOrEmpty(clave))
                throw new InvalidOperationException($"Falta la clave de cifrado en la variable de entorno {VariableClave}.");

            var cifrado = new Clase_EncDec();
            cifrado.a(clave);
            return cifrado.DecryptText(textoCifrado);
        }
    }
}
