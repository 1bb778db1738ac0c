using System.Collections.Generic;

namespace Soltarix.POSIntegrado.Responses
{
    /// <summary>
    /// Sales detail reply; SaleDetails holds one row per sale and may be null when none were sent.
    /// </summary>
    public class DetailsResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        public List<SaleResponse> SaleDetails { get; set; }
    }
}
