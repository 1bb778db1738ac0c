/*
 * Carries a command code, a sale type and a date-time held as text; nothing here parses it.
 */
using System;

namespace Soltarix.POSIntegrado.Requests
{
    public class DefaultSaleTypeRequest
    {
        public Int32 Command { get; set; }
        public Int32 SaleType { get; set; }
        public String DateTime { get; set; }
    }
}
