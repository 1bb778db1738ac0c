/*
 * Carries only a command code and a date-time string; it has no print flag.
 */
using System;

namespace Soltarix.POSIntegrado.Requests
{
    public class SetNormalModeRequest
    {
        public Int32 Command { get; set; }
        public String DateTime { get; set; }
    }
}
