namespace Soltarix.POSIntegrado.Responses
{
    /// <summary>
    /// Reply to a request to cancel the sale under way.
    /// </summary>
    public class CancelSaleResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
    }
}
