/*
 * Wraps a single acknowledgement flag, which reads false until set.
 */
namespace Soltarix.POSIntegrado.Responses
{
    public class ReceivedResponse
    {
        public bool Received { get; set; }
    }
}
