/*
 * Holds the terminal's close-of-day reply: function, result code and message.
 */
namespace Soltarix.POSIntegrado.Responses
{
    /// <summary>
    /// Close-of-day reply.
    /// </summary>
    public class CloseResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
    }
}
