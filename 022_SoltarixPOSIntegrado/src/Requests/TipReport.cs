using System;

namespace Soltarix.POSIntegrado.Requests
{
    /// <summary>
    /// Holds one row of values: an employee id, a Tx string, and Int32 Sales and Tips; it has no
    /// Command field.
    /// </summary>
    public class TipReport
    {
        public int EmployeeId { get; set; }
        public string Tx { get; set; }
        public Int32 Sales { get; set; }
        public Int32 Tips { get; set; }
    }
}
