/*
 * Carries only a command code and a date-time string; it has no print flag.
 */
using System;

namespace Soltarix.POSIntegrado.Requests
{
    public class PollRequest
    {
        public int Command { get; set; }
        public String DateTime { get; set; }
    }
}
