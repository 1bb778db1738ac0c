using System;

namespace Soltarix.POSIntegrado.Requests
{
    /// <summary>
    /// Carries a command code, a PrintOnPos flag and a date-time string, with no logic of its own.
    /// </summary>
    public class TotalsRequest
    {
        public Int32 Command { get; set; }
        public Boolean PrintOnPos { get; set; }
        public String DateTime { get; set; }
    }
}
