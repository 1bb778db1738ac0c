// Stand-in for the terminal SDK's message signer (outside code that cannot be had), written from its
// callers: every request goes to the terminal as {"JsonSerialized": <request JSON>, "Sign": <signature>}.
using System;
using System.Security.Cryptography;
using System.Text;
using Newtonsoft.Json;
using Soltarix.POSIntegrado.Requests;

namespace Soltarix.POSIntegrado
{
    public sealed class Utils
    {
        public static Utils Instance { get; } = new Utils();

        private Utils()
        {
        }

        /// <summary>
        /// Serializes the request and wraps it with its signature, the SHA-256 of the serialized text.
        /// </summary>
        public string SignMessage(object request)
        {
            string json = JsonConvert.SerializeObject(request);
            return JsonConvert.SerializeObject(new SignedMessageRequest { JsonSerialized = json, Sign = Sign(json) });
        }

        public static string Sign(string json)
        {
            using (var sha = SHA256.Create())
            {
                return Convert.ToBase64String(sha.ComputeHash(Encoding.UTF8.GetBytes(json)));
            }
        }
    }
}
