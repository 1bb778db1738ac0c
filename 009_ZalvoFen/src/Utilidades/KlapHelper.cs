using System.Security.Cryptography;
using System.Text;

namespace ZalvoFen.Utilidades
{
    /// <summary>
    /// Utilidades comunes del SDK Klap
    /// </summary>
    public static class KlapHelper
    {
        /// <summary>
        /// SHA256 del texto en UTF-8, en hexadecimal en minúsculas (64 caracteres)
        /// </summary>
        public static string CalculateSHA256(string text)
        {
            using (var sha = SHA256.Create())
            {
                byte[] hash = sha.ComputeHash(Encoding.UTF8.GetBytes(text ?? ""));
                var sb = new StringBuilder(hash.Length * 2);
                foreach (byte b in hash)
                    sb.Append(b.ToString("x2"));
                return sb.ToString();
            }
        }
    }
}
