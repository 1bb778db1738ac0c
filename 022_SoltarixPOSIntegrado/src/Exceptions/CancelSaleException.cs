/*
 * Exception type named for sale cancellation; it only wraps a message and an inner cause.
 */
using System;

namespace Soltarix.POSIntegrado.Exceptions
{
    public class CancelSaleException : Exception
    {
        public CancelSaleException(string message, Exception inner) : base(message, inner)
        {
        }
    }
}
