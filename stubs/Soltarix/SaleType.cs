// Stand-in for the terminal SDK's sale type list (outside code that cannot be had). The callers only
// cast their integer sale type to it, so it names no values: each one is sent as it was given.
namespace Soltarix.POSIntegrado.POSCommands
{
    public enum SaleType
    {
    }
}
