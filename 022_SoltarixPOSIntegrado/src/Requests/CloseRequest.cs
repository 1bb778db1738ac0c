/*
 * Carries a numeric command, a print-on-terminal flag and a date-time held as text.
 */
namespace Soltarix.POSIntegrado.Requests
{
    public class CloseRequest
    {
        public int Command { get; set; }
        public bool PrintOnPos { get; set; }
        public string DateTime { get; set; }
    }
}
