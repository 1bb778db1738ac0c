/*
 * Carries an error message plus optional details: a numeric code, a technical message and the
 * response content. Only the constructor taking a code and two strings sets all three details. The
 * one with an inner exception and a code sets only the code, and the other two leave all three
 * null.
 */
using System;

namespace ZalvoFen.Configuracion
{
    /// <summary>
    /// Excepción personalizada para errores del SDK Klap
    /// </summary>
    public class KlapException : Exception
    {
        public int? ErrorCode { get; set; }
        public string TechnicalMessage { get; set; }
        public string ResponseContent { get; set; }
        public KlapException(string message) : base(message) { }
        public KlapException(string message, Exception innerException)
            : base(message, innerException) { }
        public KlapException(string message, int? errorCode = null, string technicalMessage = null, string responseContent = null)
            : base(message)
        {
            ErrorCode = errorCode;
            TechnicalMessage = technicalMessage;
            ResponseContent = responseContent;
        }
        public KlapException(string message, int? errorCode, Exception innerException)
            : base(message, innerException)
        {
            ErrorCode = errorCode;
        }
    }
}
