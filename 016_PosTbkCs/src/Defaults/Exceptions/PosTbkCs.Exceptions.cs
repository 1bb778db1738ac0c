/*
 * Five exception types for the serial POS flow, each passing a default Spanish message to the base
 * Exception so it can be thrown with no arguments. None adds members, so a caller tells them apart
 * only by type.
 */
using System;

namespace PosTbkCs.Defaults.Exceptions
{
    public class TransbankReadErrorException : Exception
    {
        public TransbankReadErrorException(string message = "Error de lectura.")
            : base(message)
        {
        }
    }
    
    public class TransbankTokenCanceledException : Exception
    {
        /// <summary>
        /// Thrown by ReadAck and ReadMessage in PosTbk when the cancellation token is set before
        /// any byte arrives.
        /// </summary>
        public TransbankTokenCanceledException(string message = "Se ha cancelado la operación de conexión con el dispositivo Transbank.")
            : base(message)
        {
        }
    }
    
    public class TransbankConnectionErrorException : Exception
    {
        /// <summary>
        /// Thrown by Connect when opening the port fails, and by Sale when the first byte the
        /// device returns is not ACK.
        /// </summary>
        public TransbankConnectionErrorException(string message = "El equipo está desconectado o el puerto configurado no es el correcto ó el dispositivo esta ocupado.")
            : base(message)
        {
        }
    }
    
    public class TransbankUserStopException : Exception
    {
        public TransbankUserStopException(string message = "El usuario ha detenido la operación.")
            : base(message)
        {
        }
    }
    
    public class TransbankTimeOutException : Exception
    {
        public TransbankTimeOutException(string message = "El tiempo de conexión ha experado.")
            : base(message)
        {
        }
    }
}
