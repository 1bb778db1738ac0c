using System;

namespace Soltarix.POSIntegrado.Requests
{
    /// <summary>
    /// Carries a command code, an employee id, a PrintOnPos flag and a date-time string, with no
    /// validation.
    /// </summary>
    public class TipReportRequest
    {
        public Int32 Command { get; set; }
        public Int32 EmployeeId { get; set; }
        public Boolean PrintOnPos { get; set; }
        public String DateTime { get; set; }
    }
}
