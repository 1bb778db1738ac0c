/*
 * Carries the same fields as RefundResponse plus a date-time kept as text rather than a parsed
 * value, so no format is enforced.
 */
namespace Soltarix.POSIntegrado.Responses
{
    public class ReturnResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        public long CommerceCode { get; set; }
        public string TerminalId { get; set; }
        public string AuthorizationCode { get; set; }
        public int OperationId { get; set; }
        public bool Success { get; set; }
        public string DateTime { get; set; }
    }
}
