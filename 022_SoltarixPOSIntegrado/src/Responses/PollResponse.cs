/*
 * Carries a poll result: function and response codes, a message and a connected flag.
 */
namespace Soltarix.POSIntegrado.Responses
{
    public class PollResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        public bool Connected { get; set; }
    }
}
