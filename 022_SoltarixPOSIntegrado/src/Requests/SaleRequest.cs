/*
 * Settable property bag for a sale with no checks of its own, so any amount, ticket or id passes
 * through as set.
 */
using System;

namespace Soltarix.POSIntegrado.Requests
{
    public class SaleRequest
    {
        public Int32 Command { get; set; }
        /// <summary>
        /// Int64, while the other numeric fields here are Int32, so amounts beyond the Int32 range
        /// still fit.
        /// </summary>
        public Int64 Amount { get; set; }
        public String TicketNumber { get; set; }
        public Boolean PrintOnPos { get; set; }
        public Int32 SaleType { get; set; }
        public Boolean SendMessage { get; set; }
        public Int32 EmployeeId { get; set; }
        public String DateTime { get; set; }
    }
}
