/*
 * Carries a SIM and network status report: result codes and message, a connected flag, an int
 * battery percentage and many text fields for carrier, SIM, radio and network values.
 */
namespace Soltarix.POSIntegrado.Responses
{
    public class SimReportResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        public bool Connected { get; set; }
        public string Company { get; set; }
        public string ApnSim { get; set; }
        public string ApnConfig { get; set; }
        public string SimId { get; set; }
        public string SimProvider { get; set; }
        public string SimUsed { get; set; }
        /// <summary>
        /// The only numeric status field; the class keeps it as int without limiting it to 0 to
        /// 100.
        /// </summary>
        public int BatteryPercentage { get; set; }
        public string IntensitySignal { get; set; }
        /// <summary>
        /// Signal values are strings, so any numeric comparison needs parsing first.
        /// </summary>
        public string Rssi { get; set; }
        public string SimStatus { get; set; }
        public string RadioLevel { get; set; }
        public string Imei { get; set; }
        public string NetworkConnection { get; set; }
        public string NetworksEnabled { get; set; }
        public string Lac { get; set; }
        public string CallId { get; set; }
        public string NetworkType { get; set; }
        public string NetworkPlmn { get; set; }
        public string SimPlmn { get; set; }
        public string NetworkLog { get; set; }
    }
}
