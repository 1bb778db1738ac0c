/*
 * Carries a command code, an authorization code as text, a 64-bit amount, a PrintOnPos flag and a
 * date-time string.
 */
using System;

namespace Soltarix.POSIntegrado.Requests
{
    public class ReturnRequest
    {
        public Int32 Command { get; set; }
        public String AuthorizationCode { get; set; }
        public Int64 Amount { get; set; }
        public Boolean PrintOnPos { get; set; }
        public String DateTime { get; set; }
    }
}
