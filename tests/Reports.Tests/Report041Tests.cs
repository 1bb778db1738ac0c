/*
 * Renders report 041 over a one-month range with tipo 999 and no rows, then checks that the first
 * page shows the title, the range's start date and the Sucursal:TODAS text.
 */
using System;
using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 041 (pending orders by business unit and analysis) over no database rows.</summary>
    public class Report041Tests
    {
        [Fact]
        public void Shows_the_date_range_that_the_orders_source_was_given()
        {
            var from = new DateTime(2026, 3, 1);
            var pages = Report029Tests.Render("VenPedidosUnineg-Analisis.dll", "FecIni", from, "FecFin", new DateTime(2026, 3, 31), "tipo", 999);

            var page = pages[0];
            Assert.Contains("Despachos Pendientes U.Negocios/Analisis", page);
            Assert.Contains(from.ToString(), page);
            Assert.Contains("Sucursal:TODAS", page);
        }
    }
}
