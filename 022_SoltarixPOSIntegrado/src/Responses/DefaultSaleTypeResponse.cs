namespace Soltarix.POSIntegrado.Responses
{
    /// <summary>
    /// Reply to a change of the terminal's default sale type.
    /// </summary>
    public class DefaultSaleTypeResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
    }
}
