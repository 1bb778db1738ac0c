/*
 * Carries a command code, a PrintOnPos flag and a date-time string; all properties are freely
 * settable.
 */
using System;

namespace Soltarix.POSIntegrado.Requests
{
    public class LastVoucherRequest
    {
        public int Command { get; set; }
        public bool PrintOnPos { get; set; }
        public String DateTime { get; set; }
    }
}
