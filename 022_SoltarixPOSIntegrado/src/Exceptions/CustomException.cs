/*
 * General exception that can be raised with just a message or with a wrapped inner exception.
 */
using System;

namespace Soltarix.POSIntegrado.Exceptions
{
    public class CustomException : Exception
    {
        public CustomException(string message) : base(message)
        {
        }

        public CustomException(string message, Exception inner) : base(message, inner)
        {
        }
    }
}
