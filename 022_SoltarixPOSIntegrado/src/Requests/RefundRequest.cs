/*
 * Carries a command code, the operation id to act on, a PrintOnPos flag and a date-time string.
 */
using System;

namespace Soltarix.POSIntegrado.Requests
{
    public class RefundRequest
    {
        public Int32 Command { get; set; }
        public Int32 OperationId { get; set; }
        public Boolean PrintOnPos { get; set; }
        public String DateTime { get; set; }
    }
}
