/*
 * Carries result codes, a message and a list of tip report entries, which is null until assigned.
 */
using System.Collections.Generic;
using Soltarix.POSIntegrado.Requests;

namespace Soltarix.POSIntegrado.Responses
{
    public class TipReportResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        public List<TipReport> TipReport { get; set; }
    }
}
