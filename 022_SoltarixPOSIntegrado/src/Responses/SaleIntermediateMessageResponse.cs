/*
 * Carries a function code together with a message code and its text.
 */
namespace Soltarix.POSIntegrado.Responses
{
    public class SaleIntermediateMessageResponse
    {
        public int FunctionCode { get; set; }
        public int MessageCode { get; set; }
        public string MessageText { get; set; }
    }
}
