/*
 * Carries a refund result: codes and message, a long commerce code, terminal and authorization
 * identifiers, an operation number and a success flag.
 */
namespace Soltarix.POSIntegrado.Responses
{
    public class RefundResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        public long CommerceCode { get; set; }
        public string TerminalId { get; set; }
        public string AuthorizationCode { get; set; }
        public int OperationId { get; set; }
        public bool Success { get; set; }
    }
}
