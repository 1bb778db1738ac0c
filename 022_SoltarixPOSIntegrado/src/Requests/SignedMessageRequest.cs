/*
 * Pairs two strings named for serialized text and its signature; nothing here produces or checks
 * either.
 */
namespace Soltarix.POSIntegrado.Requests
{
    public class SignedMessageRequest
    {
        public string JsonSerialized { get; set; }
        public string Sign { get; set; }
    }
}
