/*
 * Carries a sale result: codes and message, commerce and terminal identifiers, card details,
 * amounts, dates kept as text and mode values.
 */
namespace Soltarix.POSIntegrado.Responses
{
    public class SaleResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        public long CommerceCode { get; set; }
        public string TerminalId { get; set; }
        public string Ticket { get; set; }
        public string AuthorizationCode { get; set; }
        /// <summary>
        /// Amount, Tip and Cashback are long while SharesAmount is int, so SharesAmount has the
        /// narrower range.
        /// </summary>
        public long Amount { get; set; }
        public int SharesNumber { get; set; }
        public int SharesAmount { get; set; }
        public string Last4Digits { get; set; }
        public int OperationId { get; set; }
        public string CardType { get; set; }
        /// <summary>
        /// AccountingDate and RealDate are strings, so their format is whatever the sender
        /// supplies.
        /// </summary>
        public string AccountingDate { get; set; }
        public string AccountNumber { get; set; }
        public string CardBrand { get; set; }
        public string RealDate { get; set; }
        public int EmployeeId { get; set; }
        public long Tip { get; set; }
        public int SaleType { get; set; }
        public int PosMode { get; set; }
        public long Cashback { get; set; }
    }
}
