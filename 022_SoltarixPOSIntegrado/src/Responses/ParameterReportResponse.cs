/*
 * Carries a terminal parameter report: result codes and message, software and hardware
 * identifiers, network and SIM settings, feature flags and quota limits, all as plain settable
 * properties with no validation.
 */
namespace Soltarix.POSIntegrado.Responses
{
    public class ParameterReportResponse
    {
        /// <summary>
        /// Function and response codes are plain ints, and the class itself attaches no meaning or
        /// range to either.
        /// </summary>
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        public string ApplicationName { get; set; }
        public string Version { get; set; }
        public string So { get; set; }
        public string EmvModule { get; set; }
        public string Sn { get; set; }
        public string Model { get; set; }
        public string CommunicationType { get; set; }
        public string PrimaryIp { get; set; }
        public string SecondIp { get; set; }
        public string Company { get; set; }
        public string Apn { get; set; }
        public string SimId { get; set; }
        public string SucursalId { get; set; }
        public string TerminalId { get; set; }
        public bool Tip { get; set; }
        public bool Ticket { get; set; }
        public bool Employee { get; set; }
        public bool VoucherAsTicket { get; set; }
        public bool Return { get; set; }
        public bool IssuerQuotas { get; set; }
        /// <summary>
        /// Each minimum and maximum quota pair is two independent ints, and nothing here checks
        /// that a minimum does not exceed its maximum.
        /// </summary>
        public int MinimumIssuerQuotas { get; set; }
        public int MaximumIssuerQuotas { get; set; }
        public bool TradeQuotas { get; set; }
        public int MinimumTradeQuotas { get; set; }
        public int MaximumTradeQuotas { get; set; }
        /// <summary>
        /// An int, so an unset value reads as 0.
        /// </summary>
        public int MinimumAmount { get; set; }
    }
}
