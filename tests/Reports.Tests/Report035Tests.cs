/*
 * Checks Traza.dll twice. First it renders with no rows and looks for each section's heading. Then
 * it feeds the dispatch and invoicing data sources through SqlRows and checks that the dispatch
 * totals add up only the dispatch rows.
 */
using System.Collections.Generic;
using System.Linq;
using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 035 (sales order tracking) over no database rows: one page with each section's heading.</summary>
    public class Report035Tests
    {
        [Fact]
        public void Renders_the_order_tracking_sections()
        {
            // Only RutEmpresa is set; the headings must print even with every data source empty.
            var pages = Report029Tests.Render("Traza.dll", "RutEmpresa", 1);

            var page = Assert.Single(pages);
            Assert.Contains("DETALLE PEDIDO", page);
            Assert.Contains("PRODUCCION", page);
            Assert.Contains("DESPACHOS", page);
            Assert.Contains("FACTURACION", page);
        }

        [Fact]
        public void The_dispatch_totals_add_up_the_dispatched_quantities()
        {
            using (var sql = new SqlRows())
            {
                var page = Assert.Single(sql.Render("Traza.dll", new Dictionary<string, string>
                {
                    ["despachos"] = "SELECT 'GD' AS Tip_ref, '7001' AS Num_ref, '0101001' AS Cod_bus, 2 AS cantidad, 2000 AS neto " +
                        "UNION ALL SELECT 'GD', '7002', '0101001', 3, 3000",
                    ["facturacion"] = "SELECT 'FAC' AS Tip_ref, '8001' AS Num_ref, '0101001' AS Cod_bus, 40 AS cantidad, 40000 AS neto",
                }, "RutEmpresa", 1, "np", 201));

                // The printed totals are parsed with the current culture, so separators written by
                // the renderer parse back to the same numbers.
                Assert.Equal(5m, decimal.Parse(page.Single(t => t.Key == "Text41").Value));
                Assert.Equal(5000m, decimal.Parse(page.Single(t => t.Key == "Text84").Value));
            }
        }
    }
}
