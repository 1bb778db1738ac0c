/*
 * Carries a command code, a PrintOnPos flag and a date-time string, with no logic of its own.
 */
using System;

namespace Soltarix.POSIntegrado.Requests
{
    public class DetailsRequest
    {
        public int Command { get; set; }
        public bool PrintOnPos { get; set; }
        public String DateTime { get; set; }
    }
}
