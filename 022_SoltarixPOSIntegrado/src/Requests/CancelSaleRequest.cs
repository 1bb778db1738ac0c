/*
 * Carries a numeric command and a date-time held as text.
 */
namespace Soltarix.POSIntegrado.Requests
{
    public class CancelSaleRequest
    {
        public int Command { get; set; }
        public string DateTime { get; set; }
    }
}
