/*
 * Carries a sales listing by seller: result codes and message plus detail rows, each with date
 * text, employee id, ticket, a long amount and three short text fields.
 */
using System.Collections.Generic;

namespace Soltarix.POSIntegrado.Responses
{
    public class SalesBySellerResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        /// <summary>
        /// Starts null, not empty, until assigned.
        /// </summary>
        public List<SellerDetail> SaleDetails { get; set; }
    }

    public class SellerDetail
    {
        public string Date { get; set; }
        public int EmployeeId { get; set; }
        public string Ticket { get; set; }
        public long Amount { get; set; }
        public string Nc { get; set; }
        public string Tc { get; set; }
        public string Tx { get; set; }
    }
}
