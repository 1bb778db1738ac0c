/*
 * Holds serial settings (port name, baud rate), network settings (IP, port) and a USB flag.
 */
namespace Soltarix.POSIntegrado.Requests
{
    public class ConfigData
    {
        public bool IsUsbConnection { get; set; }
        public string PortName { get; set; }
        public int BaudRate { get; set; }
        public string PosIp { get; set; }
        public int PosPort { get; set; }
    }
}
