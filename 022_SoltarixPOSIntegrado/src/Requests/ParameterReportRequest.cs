/*
 * Carries a command code, a PrintOnPos flag and a date-time string, with no validation.
 */
using System;

namespace Soltarix.POSIntegrado.Requests
{
    public class ParameterReportRequest
    {
        public int Command { get; set; }
        public bool PrintOnPos { get; set; }
        public String DateTime { get; set; }
    }
}
