/*
 * Carries function and response codes, a message and one mode-change flag.
 */
namespace Soltarix.POSIntegrado.Responses
{
    public class SetNormalModeResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        public bool ChangeToNormalMode { get; set; }
    }
}
